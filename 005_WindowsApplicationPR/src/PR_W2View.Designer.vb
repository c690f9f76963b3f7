<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PR_W2View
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PR_W2View))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.txtField9 = New C1.Win.C1Input.C1TextBox()
        Me.txtField14_4 = New C1.Win.C1Input.C1TextBox()
        Me.txtField14_3 = New C1.Win.C1Input.C1TextBox()
        Me.txtField14_2 = New C1.Win.C1Input.C1TextBox()
        Me.txtField14_1 = New C1.Win.C1Input.C1TextBox()
        Me.txtField12_4Code = New C1.Win.C1Input.C1TextBox()
        Me.txtField12_3Code = New C1.Win.C1Input.C1TextBox()
        Me.txtField12_2Code = New C1.Win.C1Input.C1TextBox()
        Me.txtField12_1Code = New C1.Win.C1Input.C1TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.txtField20_2 = New C1.Win.C1Input.C1TextBox()
        Me.txtField20_1 = New C1.Win.C1Input.C1TextBox()
        Me.txtField19_2 = New C1.Win.C1Input.C1TextBox()
        Me.txtField19_1 = New C1.Win.C1Input.C1TextBox()
        Me.txtField18_2 = New C1.Win.C1Input.C1TextBox()
        Me.txtField18_1 = New C1.Win.C1Input.C1TextBox()
        Me.txtField17_2 = New C1.Win.C1Input.C1TextBox()
        Me.txtField17_1 = New C1.Win.C1Input.C1TextBox()
        Me.txtField16_2 = New C1.Win.C1Input.C1TextBox()
        Me.txtField16_1 = New C1.Win.C1Input.C1TextBox()
        Me.txtField15_2 = New C1.Win.C1Input.C1TextBox()
        Me.txtField15_1 = New C1.Win.C1Input.C1TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.txtField14_3Code = New C1.Win.C1Input.C1TextBox()
        Me.txtField14_4Code = New C1.Win.C1Input.C1TextBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.txtField12_3 = New C1.Win.C1Input.C1TextBox()
        Me.txtField14_2Code = New C1.Win.C1Input.C1TextBox()
        Me.txtField12_2 = New C1.Win.C1Input.C1TextBox()
        Me.txtField14_1Code = New C1.Win.C1Input.C1TextBox()
        Me.txtField12_1 = New C1.Win.C1Input.C1TextBox()
        Me.txtField12_4 = New C1.Win.C1Input.C1TextBox()
        Me.txtField11 = New C1.Win.C1Input.C1TextBox()
        Me.txtField10 = New C1.Win.C1Input.C1TextBox()
        Me.txtField8 = New C1.Win.C1Input.C1TextBox()
        Me.txtField7 = New C1.Win.C1Input.C1TextBox()
        Me.txtField6 = New C1.Win.C1Input.C1TextBox()
        Me.txtField5 = New C1.Win.C1Input.C1TextBox()
        Me.txtField4 = New C1.Win.C1Input.C1TextBox()
        Me.txtField3 = New C1.Win.C1Input.C1TextBox()
        Me.txtField2 = New C1.Win.C1Input.C1TextBox()
        Me.txtField1 = New C1.Win.C1Input.C1TextBox()
        Me.txtEmployeeLName = New System.Windows.Forms.TextBox()
        Me.txtEmployeeAddress2 = New System.Windows.Forms.TextBox()
        Me.txtEmployeeAddress1 = New System.Windows.Forms.TextBox()
        Me.txtEmployeeFName = New System.Windows.Forms.TextBox()
        Me.txtControlNumber = New System.Windows.Forms.TextBox()
        Me.txtEmployerAddress3 = New System.Windows.Forms.TextBox()
        Me.txtEmployerAddress2 = New System.Windows.Forms.TextBox()
        Me.txtEmployerAddress1 = New System.Windows.Forms.TextBox()
        Me.txtEmployerName = New System.Windows.Forms.TextBox()
        Me.chkVoid = New System.Windows.Forms.CheckBox()
        Me.txtFederalID = New System.Windows.Forms.TextBox()
        Me.txtEmployeeAddress3 = New System.Windows.Forms.TextBox()
        Me.ActInfo = New System.Windows.Forms.Button()
        Me.ActCancel = New C1.Win.C1Input.C1Button()
        Me.ActOk = New C1.Win.C1Input.C1Button()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.txtField9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField14_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField14_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField14_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField14_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField12_4Code, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField12_3Code, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField12_2Code, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField12_1Code, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField20_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField20_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField19_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField19_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField18_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField18_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField17_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField17_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField16_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField16_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField15_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField15_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField14_3Code, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField14_4Code, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField12_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField14_2Code, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField12_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField14_1Code, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField12_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField12_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.Resources.fw2
        Me.SplitContainer1.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField9)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField14_4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField14_3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField14_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField14_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField12_4Code)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField12_3Code)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField12_2Code)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField12_1Code)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField20_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField20_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField19_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField19_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField18_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField18_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField17_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField17_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField16_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField16_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField15_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField15_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField14_3Code)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField14_4Code)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField12_3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField14_2Code)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField12_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField14_1Code)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField12_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField12_4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField11)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField10)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField8)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField7)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtEmployeeLName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtEmployeeAddress2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtEmployeeAddress1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtEmployeeFName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtControlNumber)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtEmployerAddress3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtEmployerAddress2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtEmployerAddress1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtEmployerName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkVoid)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtFederalID)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtEmployeeAddress3)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActInfo)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActCancel)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActOk)
        Me.SplitContainer1.Size = New System.Drawing.Size(877, 541)
        Me.SplitContainer1.SplitterDistance = 475
        Me.SplitContainer1.TabIndex = 0
        Me.SplitContainer1.TabStop = False
        '
        'txtField9
        '
        Me.txtField9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField9.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField9.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField9.Location = New System.Drawing.Point(500, 228)
        Me.txtField9.Name = "txtField9"
        Me.txtField9.Size = New System.Drawing.Size(124, 19)
        Me.txtField9.TabIndex = 256
        Me.txtField9.Tag = Nothing
        Me.txtField9.Visible = False
        '
        'txtField14_4
        '
        Me.txtField14_4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField14_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField14_4.Location = New System.Drawing.Point(570, 385)
        Me.txtField14_4.Name = "txtField14_4"
        Me.txtField14_4.Size = New System.Drawing.Size(70, 19)
        Me.txtField14_4.TabIndex = 255
        Me.txtField14_4.Tag = Nothing
        Me.txtField14_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField14_3
        '
        Me.txtField14_3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField14_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField14_3.Location = New System.Drawing.Point(570, 366)
        Me.txtField14_3.Name = "txtField14_3"
        Me.txtField14_3.Size = New System.Drawing.Size(70, 19)
        Me.txtField14_3.TabIndex = 254
        Me.txtField14_3.Tag = Nothing
        Me.txtField14_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField14_2
        '
        Me.txtField14_2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField14_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField14_2.Location = New System.Drawing.Point(570, 347)
        Me.txtField14_2.Name = "txtField14_2"
        Me.txtField14_2.Size = New System.Drawing.Size(70, 19)
        Me.txtField14_2.TabIndex = 253
        Me.txtField14_2.Tag = Nothing
        Me.txtField14_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField14_1
        '
        Me.txtField14_1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField14_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField14_1.Location = New System.Drawing.Point(570, 328)
        Me.txtField14_1.Name = "txtField14_1"
        Me.txtField14_1.Size = New System.Drawing.Size(70, 19)
        Me.txtField14_1.TabIndex = 252
        Me.txtField14_1.Tag = Nothing
        Me.txtField14_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField12_4Code
        '
        Me.txtField12_4Code.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField12_4Code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField12_4Code.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField12_4Code.Location = New System.Drawing.Point(657, 361)
        Me.txtField12_4Code.Name = "txtField12_4Code"
        Me.txtField12_4Code.NumericInput = False
        Me.txtField12_4Code.Size = New System.Drawing.Size(34, 19)
        Me.txtField12_4Code.TabIndex = 251
        Me.txtField12_4Code.Tag = Nothing
        '
        'txtField12_3Code
        '
        Me.txtField12_3Code.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField12_3Code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField12_3Code.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField12_3Code.Location = New System.Drawing.Point(657, 328)
        Me.txtField12_3Code.Name = "txtField12_3Code"
        Me.txtField12_3Code.NumericInput = False
        Me.txtField12_3Code.Size = New System.Drawing.Size(34, 19)
        Me.txtField12_3Code.TabIndex = 250
        Me.txtField12_3Code.Tag = Nothing
        '
        'txtField12_2Code
        '
        Me.txtField12_2Code.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField12_2Code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField12_2Code.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField12_2Code.Location = New System.Drawing.Point(657, 295)
        Me.txtField12_2Code.Name = "txtField12_2Code"
        Me.txtField12_2Code.NumericInput = False
        Me.txtField12_2Code.Size = New System.Drawing.Size(34, 19)
        Me.txtField12_2Code.TabIndex = 249
        Me.txtField12_2Code.Tag = Nothing
        '
        'txtField12_1Code
        '
        Me.txtField12_1Code.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField12_1Code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField12_1Code.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField12_1Code.Location = New System.Drawing.Point(657, 263)
        Me.txtField12_1Code.Name = "txtField12_1Code"
        Me.txtField12_1Code.NumericInput = False
        Me.txtField12_1Code.Size = New System.Drawing.Size(34, 19)
        Me.txtField12_1Code.TabIndex = 248
        Me.txtField12_1Code.Tag = Nothing
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.Enabled = False
        Me.TextBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(114, 440)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox3.MaxLength = 0
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(161, 20)
        Me.TextBox3.TabIndex = 247
        Me.TextBox3.TabStop = False
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.Enabled = False
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(114, 413)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.MaxLength = 0
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(161, 20)
        Me.TextBox2.TabIndex = 246
        Me.TextBox2.TabStop = False
        '
        'txtField20_2
        '
        Me.txtField20_2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField20_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField20_2.Location = New System.Drawing.Point(745, 439)
        Me.txtField20_2.Name = "txtField20_2"
        Me.txtField20_2.NumericInput = False
        Me.txtField20_2.Size = New System.Drawing.Size(68, 19)
        Me.txtField20_2.TabIndex = 245
        Me.txtField20_2.Tag = Nothing
        '
        'txtField20_1
        '
        Me.txtField20_1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField20_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField20_1.Location = New System.Drawing.Point(745, 414)
        Me.txtField20_1.Name = "txtField20_1"
        Me.txtField20_1.NumericInput = False
        Me.txtField20_1.Size = New System.Drawing.Size(68, 19)
        Me.txtField20_1.TabIndex = 244
        Me.txtField20_1.Tag = Nothing
        '
        'txtField19_2
        '
        Me.txtField19_2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField19_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField19_2.Location = New System.Drawing.Point(636, 439)
        Me.txtField19_2.Name = "txtField19_2"
        Me.txtField19_2.Size = New System.Drawing.Size(103, 19)
        Me.txtField19_2.TabIndex = 243
        Me.txtField19_2.Tag = Nothing
        Me.txtField19_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField19_1
        '
        Me.txtField19_1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField19_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField19_1.Location = New System.Drawing.Point(636, 414)
        Me.txtField19_1.Name = "txtField19_1"
        Me.txtField19_1.Size = New System.Drawing.Size(103, 19)
        Me.txtField19_1.TabIndex = 242
        Me.txtField19_1.Tag = Nothing
        Me.txtField19_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField18_2
        '
        Me.txtField18_2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField18_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField18_2.Location = New System.Drawing.Point(521, 439)
        Me.txtField18_2.Name = "txtField18_2"
        Me.txtField18_2.Size = New System.Drawing.Size(109, 19)
        Me.txtField18_2.TabIndex = 241
        Me.txtField18_2.Tag = Nothing
        Me.txtField18_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField18_1
        '
        Me.txtField18_1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField18_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField18_1.Location = New System.Drawing.Point(521, 414)
        Me.txtField18_1.Name = "txtField18_1"
        Me.txtField18_1.Size = New System.Drawing.Size(109, 19)
        Me.txtField18_1.TabIndex = 240
        Me.txtField18_1.Tag = Nothing
        Me.txtField18_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField17_2
        '
        Me.txtField17_2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField17_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField17_2.Location = New System.Drawing.Point(413, 439)
        Me.txtField17_2.Name = "txtField17_2"
        Me.txtField17_2.Size = New System.Drawing.Size(88, 19)
        Me.txtField17_2.TabIndex = 239
        Me.txtField17_2.Tag = Nothing
        Me.txtField17_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField17_1
        '
        Me.txtField17_1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField17_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField17_1.Location = New System.Drawing.Point(413, 414)
        Me.txtField17_1.Name = "txtField17_1"
        Me.txtField17_1.Size = New System.Drawing.Size(88, 19)
        Me.txtField17_1.TabIndex = 238
        Me.txtField17_1.Tag = Nothing
        Me.txtField17_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField16_2
        '
        Me.txtField16_2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField16_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField16_2.Location = New System.Drawing.Point(293, 439)
        Me.txtField16_2.Name = "txtField16_2"
        Me.txtField16_2.Size = New System.Drawing.Size(100, 19)
        Me.txtField16_2.TabIndex = 237
        Me.txtField16_2.Tag = Nothing
        Me.txtField16_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField16_1
        '
        Me.txtField16_1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField16_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField16_1.Location = New System.Drawing.Point(293, 414)
        Me.txtField16_1.Name = "txtField16_1"
        Me.txtField16_1.Size = New System.Drawing.Size(100, 19)
        Me.txtField16_1.TabIndex = 236
        Me.txtField16_1.Tag = Nothing
        Me.txtField16_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField15_2
        '
        Me.txtField15_2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField15_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField15_2.Location = New System.Drawing.Point(74, 439)
        Me.txtField15_2.Name = "txtField15_2"
        Me.txtField15_2.NumericInput = False
        Me.txtField15_2.Size = New System.Drawing.Size(33, 19)
        Me.txtField15_2.TabIndex = 235
        Me.txtField15_2.Tag = Nothing
        '
        'txtField15_1
        '
        Me.txtField15_1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField15_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField15_1.Location = New System.Drawing.Point(74, 414)
        Me.txtField15_1.Name = "txtField15_1"
        Me.txtField15_1.NumericInput = False
        Me.txtField15_1.Size = New System.Drawing.Size(33, 19)
        Me.txtField15_1.TabIndex = 234
        Me.txtField15_1.Tag = Nothing
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(240, 63)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.MaxLength = 20
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(144, 20)
        Me.TextBox1.TabIndex = 233
        Me.TextBox1.TabStop = False
        '
        'txtField14_3Code
        '
        Me.txtField14_3Code.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField14_3Code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField14_3Code.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField14_3Code.Location = New System.Drawing.Point(479, 366)
        Me.txtField14_3Code.Name = "txtField14_3Code"
        Me.txtField14_3Code.NumericInput = False
        Me.txtField14_3Code.Size = New System.Drawing.Size(85, 19)
        Me.txtField14_3Code.TabIndex = 134
        Me.txtField14_3Code.Tag = Nothing
        '
        'txtField14_4Code
        '
        Me.txtField14_4Code.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField14_4Code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField14_4Code.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField14_4Code.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField14_4Code.Location = New System.Drawing.Point(479, 385)
        Me.txtField14_4Code.Name = "txtField14_4Code"
        Me.txtField14_4Code.NumericInput = False
        Me.txtField14_4Code.Size = New System.Drawing.Size(85, 19)
        Me.txtField14_4Code.TabIndex = 133
        Me.txtField14_4Code.Tag = Nothing
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox3.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(599, 301)
        Me.CheckBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 132
        Me.CheckBox3.TabStop = False
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox2.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(549, 301)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 131
        Me.CheckBox2.TabStop = False
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(499, 301)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 130
        Me.CheckBox1.TabStop = False
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'txtField12_3
        '
        Me.txtField12_3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField12_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField12_3.Location = New System.Drawing.Point(697, 328)
        Me.txtField12_3.Name = "txtField12_3"
        Me.txtField12_3.Size = New System.Drawing.Size(92, 19)
        Me.txtField12_3.TabIndex = 129
        Me.txtField12_3.Tag = Nothing
        Me.txtField12_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField14_2Code
        '
        Me.txtField14_2Code.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField14_2Code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField14_2Code.Location = New System.Drawing.Point(479, 347)
        Me.txtField14_2Code.Name = "txtField14_2Code"
        Me.txtField14_2Code.NumericInput = False
        Me.txtField14_2Code.Size = New System.Drawing.Size(85, 19)
        Me.txtField14_2Code.TabIndex = 128
        Me.txtField14_2Code.Tag = Nothing
        '
        'txtField12_2
        '
        Me.txtField12_2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField12_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField12_2.Location = New System.Drawing.Point(697, 295)
        Me.txtField12_2.Name = "txtField12_2"
        Me.txtField12_2.Size = New System.Drawing.Size(92, 19)
        Me.txtField12_2.TabIndex = 127
        Me.txtField12_2.Tag = Nothing
        Me.txtField12_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField14_1Code
        '
        Me.txtField14_1Code.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField14_1Code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField14_1Code.Location = New System.Drawing.Point(479, 328)
        Me.txtField14_1Code.Name = "txtField14_1Code"
        Me.txtField14_1Code.NumericInput = False
        Me.txtField14_1Code.Size = New System.Drawing.Size(85, 19)
        Me.txtField14_1Code.TabIndex = 126
        Me.txtField14_1Code.Tag = Nothing
        '
        'txtField12_1
        '
        Me.txtField12_1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField12_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField12_1.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField12_1.Location = New System.Drawing.Point(697, 262)
        Me.txtField12_1.Name = "txtField12_1"
        Me.txtField12_1.Size = New System.Drawing.Size(92, 19)
        Me.txtField12_1.TabIndex = 125
        Me.txtField12_1.Tag = Nothing
        Me.txtField12_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField12_4
        '
        Me.txtField12_4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField12_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField12_4.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField12_4.Location = New System.Drawing.Point(697, 361)
        Me.txtField12_4.Name = "txtField12_4"
        Me.txtField12_4.Size = New System.Drawing.Size(92, 19)
        Me.txtField12_4.TabIndex = 124
        Me.txtField12_4.Tag = Nothing
        Me.txtField12_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField11
        '
        Me.txtField11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField11.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField11.Location = New System.Drawing.Point(499, 262)
        Me.txtField11.Name = "txtField11"
        Me.txtField11.Size = New System.Drawing.Size(124, 19)
        Me.txtField11.TabIndex = 123
        Me.txtField11.Tag = Nothing
        Me.txtField11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField10
        '
        Me.txtField10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField10.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField10.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField10.Location = New System.Drawing.Point(665, 230)
        Me.txtField10.Name = "txtField10"
        Me.txtField10.Size = New System.Drawing.Size(124, 19)
        Me.txtField10.TabIndex = 122
        Me.txtField10.Tag = Nothing
        Me.txtField10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField8
        '
        Me.txtField8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField8.Location = New System.Drawing.Point(665, 198)
        Me.txtField8.Name = "txtField8"
        Me.txtField8.Size = New System.Drawing.Size(124, 19)
        Me.txtField8.TabIndex = 121
        Me.txtField8.Tag = Nothing
        Me.txtField8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField7
        '
        Me.txtField7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField7.Location = New System.Drawing.Point(500, 198)
        Me.txtField7.Name = "txtField7"
        Me.txtField7.Size = New System.Drawing.Size(123, 19)
        Me.txtField7.TabIndex = 120
        Me.txtField7.Tag = Nothing
        Me.txtField7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField6
        '
        Me.txtField6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField6.Location = New System.Drawing.Point(665, 164)
        Me.txtField6.Name = "txtField6"
        Me.txtField6.Size = New System.Drawing.Size(124, 19)
        Me.txtField6.TabIndex = 109
        Me.txtField6.Tag = Nothing
        Me.txtField6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5
        '
        Me.txtField5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField5.Location = New System.Drawing.Point(500, 164)
        Me.txtField5.Name = "txtField5"
        Me.txtField5.Size = New System.Drawing.Size(123, 19)
        Me.txtField5.TabIndex = 108
        Me.txtField5.Tag = Nothing
        Me.txtField5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField4
        '
        Me.txtField4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField4.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField4.Location = New System.Drawing.Point(665, 130)
        Me.txtField4.Name = "txtField4"
        Me.txtField4.Size = New System.Drawing.Size(124, 19)
        Me.txtField4.TabIndex = 107
        Me.txtField4.Tag = Nothing
        Me.txtField4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField3
        '
        Me.txtField3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField3.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField3.Location = New System.Drawing.Point(499, 130)
        Me.txtField3.Name = "txtField3"
        Me.txtField3.Size = New System.Drawing.Size(124, 19)
        Me.txtField3.TabIndex = 106
        Me.txtField3.Tag = Nothing
        Me.txtField3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField2
        '
        Me.txtField2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField2.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField2.Location = New System.Drawing.Point(665, 96)
        Me.txtField2.Name = "txtField2"
        Me.txtField2.Size = New System.Drawing.Size(124, 19)
        Me.txtField2.TabIndex = 105
        Me.txtField2.Tag = Nothing
        Me.txtField2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField1
        '
        Me.txtField1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField1.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField1.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField1.Location = New System.Drawing.Point(499, 96)
        Me.txtField1.Name = "txtField1"
        Me.txtField1.Size = New System.Drawing.Size(124, 19)
        Me.txtField1.TabIndex = 103
        Me.txtField1.Tag = Nothing
        Me.txtField1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEmployeeLName
        '
        Me.txtEmployeeLName.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployeeLName.Enabled = False
        Me.txtEmployeeLName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeLName.Location = New System.Drawing.Point(257, 262)
        Me.txtEmployeeLName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployeeLName.MaxLength = 0
        Me.txtEmployeeLName.Name = "txtEmployeeLName"
        Me.txtEmployeeLName.ReadOnly = True
        Me.txtEmployeeLName.Size = New System.Drawing.Size(181, 20)
        Me.txtEmployeeLName.TabIndex = 119
        Me.txtEmployeeLName.TabStop = False
        '
        'txtEmployeeAddress2
        '
        Me.txtEmployeeAddress2.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployeeAddress2.Enabled = False
        Me.txtEmployeeAddress2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeAddress2.Location = New System.Drawing.Point(74, 317)
        Me.txtEmployeeAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployeeAddress2.MaxLength = 0
        Me.txtEmployeeAddress2.Name = "txtEmployeeAddress2"
        Me.txtEmployeeAddress2.ReadOnly = True
        Me.txtEmployeeAddress2.Size = New System.Drawing.Size(319, 20)
        Me.txtEmployeeAddress2.TabIndex = 118
        Me.txtEmployeeAddress2.TabStop = False
        '
        'txtEmployeeAddress1
        '
        Me.txtEmployeeAddress1.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployeeAddress1.Enabled = False
        Me.txtEmployeeAddress1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeAddress1.Location = New System.Drawing.Point(74, 289)
        Me.txtEmployeeAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployeeAddress1.MaxLength = 0
        Me.txtEmployeeAddress1.Name = "txtEmployeeAddress1"
        Me.txtEmployeeAddress1.ReadOnly = True
        Me.txtEmployeeAddress1.Size = New System.Drawing.Size(319, 20)
        Me.txtEmployeeAddress1.TabIndex = 117
        Me.txtEmployeeAddress1.TabStop = False
        '
        'txtEmployeeFName
        '
        Me.txtEmployeeFName.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployeeFName.Enabled = False
        Me.txtEmployeeFName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeFName.Location = New System.Drawing.Point(74, 262)
        Me.txtEmployeeFName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployeeFName.MaxLength = 0
        Me.txtEmployeeFName.Name = "txtEmployeeFName"
        Me.txtEmployeeFName.ReadOnly = True
        Me.txtEmployeeFName.Size = New System.Drawing.Size(175, 20)
        Me.txtEmployeeFName.TabIndex = 116
        Me.txtEmployeeFName.TabStop = False
        '
        'txtControlNumber
        '
        Me.txtControlNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtControlNumber.Enabled = False
        Me.txtControlNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtControlNumber.Location = New System.Drawing.Point(74, 225)
        Me.txtControlNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtControlNumber.MaxLength = 0
        Me.txtControlNumber.Name = "txtControlNumber"
        Me.txtControlNumber.ReadOnly = True
        Me.txtControlNumber.Size = New System.Drawing.Size(144, 20)
        Me.txtControlNumber.TabIndex = 115
        Me.txtControlNumber.TabStop = False
        '
        'txtEmployerAddress3
        '
        Me.txtEmployerAddress3.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployerAddress3.Enabled = False
        Me.txtEmployerAddress3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployerAddress3.Location = New System.Drawing.Point(74, 196)
        Me.txtEmployerAddress3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployerAddress3.MaxLength = 0
        Me.txtEmployerAddress3.Name = "txtEmployerAddress3"
        Me.txtEmployerAddress3.ReadOnly = True
        Me.txtEmployerAddress3.Size = New System.Drawing.Size(319, 20)
        Me.txtEmployerAddress3.TabIndex = 114
        Me.txtEmployerAddress3.TabStop = False
        '
        'txtEmployerAddress2
        '
        Me.txtEmployerAddress2.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployerAddress2.Enabled = False
        Me.txtEmployerAddress2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployerAddress2.Location = New System.Drawing.Point(74, 175)
        Me.txtEmployerAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployerAddress2.MaxLength = 0
        Me.txtEmployerAddress2.Name = "txtEmployerAddress2"
        Me.txtEmployerAddress2.ReadOnly = True
        Me.txtEmployerAddress2.Size = New System.Drawing.Size(319, 20)
        Me.txtEmployerAddress2.TabIndex = 113
        Me.txtEmployerAddress2.TabStop = False
        '
        'txtEmployerAddress1
        '
        Me.txtEmployerAddress1.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployerAddress1.Enabled = False
        Me.txtEmployerAddress1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployerAddress1.Location = New System.Drawing.Point(74, 154)
        Me.txtEmployerAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployerAddress1.MaxLength = 0
        Me.txtEmployerAddress1.Name = "txtEmployerAddress1"
        Me.txtEmployerAddress1.ReadOnly = True
        Me.txtEmployerAddress1.Size = New System.Drawing.Size(319, 20)
        Me.txtEmployerAddress1.TabIndex = 112
        Me.txtEmployerAddress1.TabStop = False
        '
        'txtEmployerName
        '
        Me.txtEmployerName.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployerName.Enabled = False
        Me.txtEmployerName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployerName.Location = New System.Drawing.Point(74, 133)
        Me.txtEmployerName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployerName.MaxLength = 0
        Me.txtEmployerName.Name = "txtEmployerName"
        Me.txtEmployerName.ReadOnly = True
        Me.txtEmployerName.Size = New System.Drawing.Size(319, 20)
        Me.txtEmployerName.TabIndex = 111
        Me.txtEmployerName.TabStop = False
        '
        'chkVoid
        '
        Me.chkVoid.AutoSize = True
        Me.chkVoid.BackColor = System.Drawing.SystemColors.Window
        Me.chkVoid.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVoid.Location = New System.Drawing.Point(198, 58)
        Me.chkVoid.Margin = New System.Windows.Forms.Padding(4)
        Me.chkVoid.Name = "chkVoid"
        Me.chkVoid.Size = New System.Drawing.Size(15, 14)
        Me.chkVoid.TabIndex = 104
        Me.chkVoid.TabStop = False
        Me.chkVoid.UseVisualStyleBackColor = False
        '
        'txtFederalID
        '
        Me.txtFederalID.BackColor = System.Drawing.SystemColors.Window
        Me.txtFederalID.Enabled = False
        Me.txtFederalID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFederalID.Location = New System.Drawing.Point(74, 96)
        Me.txtFederalID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFederalID.MaxLength = 0
        Me.txtFederalID.Name = "txtFederalID"
        Me.txtFederalID.ReadOnly = True
        Me.txtFederalID.Size = New System.Drawing.Size(152, 20)
        Me.txtFederalID.TabIndex = 110
        Me.txtFederalID.TabStop = False
        '
        'txtEmployeeAddress3
        '
        Me.txtEmployeeAddress3.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployeeAddress3.Enabled = False
        Me.txtEmployeeAddress3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeAddress3.ForeColor = System.Drawing.Color.Black
        Me.txtEmployeeAddress3.Location = New System.Drawing.Point(74, 345)
        Me.txtEmployeeAddress3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployeeAddress3.MaxLength = 0
        Me.txtEmployeeAddress3.Name = "txtEmployeeAddress3"
        Me.txtEmployeeAddress3.Size = New System.Drawing.Size(319, 20)
        Me.txtEmployeeAddress3.TabIndex = 100
        '
        'ActInfo
        '
        Me.ActInfo.Image = CType(resources.GetObject("ActInfo.Image"), System.Drawing.Image)
        Me.ActInfo.Location = New System.Drawing.Point(12, 15)
        Me.ActInfo.Name = "ActInfo"
        Me.ActInfo.Size = New System.Drawing.Size(35, 35)
        Me.ActInfo.TabIndex = 2
        Me.ActInfo.TabStop = False
        Me.ActInfo.UseVisualStyleBackColor = True
        Me.ActInfo.Visible = False
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(754, 14)
        Me.ActCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.ActCancel.Name = "ActCancel"
        Me.ActCancel.Size = New System.Drawing.Size(110, 35)
        Me.ActCancel.TabIndex = 1
        Me.ActCancel.Text = "Cancel"
        Me.ActCancel.UseVisualStyleBackColor = True
        '
        'ActOk
        '
        Me.ActOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ActOk.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActOk.Location = New System.Drawing.Point(636, 14)
        Me.ActOk.Margin = New System.Windows.Forms.Padding(4)
        Me.ActOk.Name = "ActOk"
        Me.ActOk.Size = New System.Drawing.Size(110, 35)
        Me.ActOk.TabIndex = 0
        Me.ActOk.Text = "Ok"
        Me.ActOk.UseVisualStyleBackColor = True
        '
        'PR_W2View
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = Me.ActCancel
        Me.CaptionFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientSize = New System.Drawing.Size(877, 541)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PR_W2View"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "W2 Form"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.txtField9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField14_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField14_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField14_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField14_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField12_4Code, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField12_3Code, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField12_2Code, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField12_1Code, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField20_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField20_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField19_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField19_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField18_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField18_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField17_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField17_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField16_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField16_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField15_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField15_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField14_3Code, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField14_4Code, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField12_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField14_2Code, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField12_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField14_1Code, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField12_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField12_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActOk As C1.Win.C1Input.C1Button
    Friend WithEvents ActInfo As System.Windows.Forms.Button
    Friend WithEvents txtField14_3Code As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField14_4Code As C1.Win.C1Input.C1TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtField12_3 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField14_2Code As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField12_2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField14_1Code As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField12_1 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField12_4 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField11 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField10 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField8 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField7 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField6 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField5 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField4 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField3 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField1 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtEmployeeLName As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployeeAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployeeAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployeeFName As System.Windows.Forms.TextBox
    Friend WithEvents txtControlNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployerAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployerAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployerAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployerName As System.Windows.Forms.TextBox
    Friend WithEvents chkVoid As System.Windows.Forms.CheckBox
    Friend WithEvents txtFederalID As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployeeAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents txtField20_2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField20_1 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField19_2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField19_1 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField18_2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField18_1 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField17_2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField17_1 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField16_2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField16_1 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField15_2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField15_1 As C1.Win.C1Input.C1TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField12_4Code As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField12_3Code As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField12_2Code As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField12_1Code As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField14_4 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField14_3 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField14_2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField14_1 As C1.Win.C1Input.C1TextBox
    Friend WithEvents txtField9 As C1.Win.C1Input.C1TextBox

End Class
