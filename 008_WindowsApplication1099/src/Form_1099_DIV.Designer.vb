<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_1099_DIV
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
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.txtField2d = New System.Windows.Forms.TextBox()
        Me.txtField2c = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.txtField13 = New System.Windows.Forms.TextBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.txtField16_2 = New System.Windows.Forms.TextBox()
        Me.txtField15_2 = New System.Windows.Forms.TextBox()
        Me.txtField14_2 = New System.Windows.Forms.TextBox()
        Me.txtField16_1 = New System.Windows.Forms.TextBox()
        Me.txtField15_1 = New System.Windows.Forms.TextBox()
        Me.txtField14_1 = New System.Windows.Forms.TextBox()
        Me.txtField12 = New System.Windows.Forms.TextBox()
        Me.txtField10 = New System.Windows.Forms.TextBox()
        Me.cmbBoxNumber = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtField2b = New System.Windows.Forms.TextBox()
        Me.txtField9 = New System.Windows.Forms.TextBox()
        Me.txtField7 = New System.Windows.Forms.TextBox()
        Me.txtField8 = New System.Windows.Forms.TextBox()
        Me.txtField6 = New System.Windows.Forms.TextBox()
        Me.txtField5 = New System.Windows.Forms.TextBox()
        Me.txtField4 = New System.Windows.Forms.TextBox()
        Me.txtField3 = New System.Windows.Forms.TextBox()
        Me.txtField2f = New System.Windows.Forms.TextBox()
        Me.txtField2e = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.txtField2a = New System.Windows.Forms.TextBox()
        Me.txtField1b = New System.Windows.Forms.TextBox()
        Me.txtField1a = New System.Windows.Forms.TextBox()
        Me.txtVendorID = New System.Windows.Forms.TextBox()
        Me.txtVendorAddress3 = New System.Windows.Forms.TextBox()
        Me.txtVendorAddress2 = New System.Windows.Forms.TextBox()
        Me.txtVendorAddress1 = New System.Windows.Forms.TextBox()
        Me.txtVendorName = New System.Windows.Forms.TextBox()
        Me.txtVendorFederalID = New System.Windows.Forms.TextBox()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.txtAddress3 = New System.Windows.Forms.TextBox()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.chkCorrected = New System.Windows.Forms.CheckBox()
        Me.chkVoid = New System.Windows.Forms.CheckBox()
        Me.txtFederalID = New System.Windows.Forms.TextBox()
        Me.ActCancel = New C1.Win.C1Input.C1Button()
        Me.ActOk = New C1.Win.C1Input.C1Button()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.Resources.f1099div_24
        Me.SplitContainer1.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField2d)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField2c)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField13)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField16_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField15_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField14_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField16_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField15_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField14_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField12)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField10)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmbBoxNumber)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label12)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField2b)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField9)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField7)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField8)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField2f)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField2e)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField2a)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1b)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1a)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorID)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorAddress3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorAddress2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorAddress1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorFederalID)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtPhone)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtAddress3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtAddress2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtAddress1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkCorrected)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkVoid)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtFederalID)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActCancel)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActOk)
        Me.SplitContainer1.Size = New System.Drawing.Size(850, 648)
        Me.SplitContainer1.SplitterDistance = 580
        Me.SplitContainer1.TabIndex = 0
        Me.SplitContainer1.TabStop = False
        '
        'txtField2d
        '
        Me.txtField2d.BackColor = System.Drawing.SystemColors.Info
        Me.txtField2d.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField2d.Location = New System.Drawing.Point(572, 199)
        Me.txtField2d.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField2d.MaxLength = 20
        Me.txtField2d.Name = "txtField2d"
        Me.txtField2d.Size = New System.Drawing.Size(112, 21)
        Me.txtField2d.TabIndex = 99
        Me.txtField2d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField2c
        '
        Me.txtField2c.BackColor = System.Drawing.SystemColors.Info
        Me.txtField2c.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField2c.Location = New System.Drawing.Point(433, 199)
        Me.txtField2c.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField2c.MaxLength = 20
        Me.txtField2c.Name = "txtField2c"
        Me.txtField2c.Size = New System.Drawing.Size(112, 21)
        Me.txtField2c.TabIndex = 98
        Me.txtField2c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(585, 124)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.MaxLength = 0
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(46, 21)
        Me.TextBox1.TabIndex = 97
        Me.TextBox1.Visible = False
        '
        'txtField13
        '
        Me.txtField13.BackColor = System.Drawing.SystemColors.Info
        Me.txtField13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField13.Location = New System.Drawing.Point(572, 426)
        Me.txtField13.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField13.MaxLength = 20
        Me.txtField13.Name = "txtField13"
        Me.txtField13.Size = New System.Drawing.Size(112, 21)
        Me.txtField13.TabIndex = 87
        Me.txtField13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(368, 430)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 86
        Me.CheckBox2.TabStop = False
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'txtField16_2
        '
        Me.txtField16_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField16_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField16_2.Location = New System.Drawing.Point(572, 481)
        Me.txtField16_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField16_2.MaxLength = 20
        Me.txtField16_2.Name = "txtField16_2"
        Me.txtField16_2.Size = New System.Drawing.Size(112, 21)
        Me.txtField16_2.TabIndex = 19
        Me.txtField16_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField15_2
        '
        Me.txtField15_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField15_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField15_2.Location = New System.Drawing.Point(464, 481)
        Me.txtField15_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField15_2.MaxLength = 20
        Me.txtField15_2.Name = "txtField15_2"
        Me.txtField15_2.Size = New System.Drawing.Size(84, 21)
        Me.txtField15_2.TabIndex = 18
        Me.txtField15_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField14_2
        '
        Me.txtField14_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField14_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField14_2.Location = New System.Drawing.Point(412, 481)
        Me.txtField14_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField14_2.MaxLength = 20
        Me.txtField14_2.Name = "txtField14_2"
        Me.txtField14_2.Size = New System.Drawing.Size(44, 21)
        Me.txtField14_2.TabIndex = 17
        Me.txtField14_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField16_1
        '
        Me.txtField16_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField16_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField16_1.Location = New System.Drawing.Point(572, 461)
        Me.txtField16_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField16_1.MaxLength = 20
        Me.txtField16_1.Name = "txtField16_1"
        Me.txtField16_1.Size = New System.Drawing.Size(112, 21)
        Me.txtField16_1.TabIndex = 16
        Me.txtField16_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField15_1
        '
        Me.txtField15_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField15_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField15_1.Location = New System.Drawing.Point(464, 461)
        Me.txtField15_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField15_1.MaxLength = 20
        Me.txtField15_1.Name = "txtField15_1"
        Me.txtField15_1.Size = New System.Drawing.Size(84, 21)
        Me.txtField15_1.TabIndex = 15
        Me.txtField15_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField14_1
        '
        Me.txtField14_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField14_1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField14_1.Location = New System.Drawing.Point(412, 461)
        Me.txtField14_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField14_1.MaxLength = 20
        Me.txtField14_1.Name = "txtField14_1"
        Me.txtField14_1.Size = New System.Drawing.Size(44, 21)
        Me.txtField14_1.TabIndex = 14
        Me.txtField14_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField12
        '
        Me.txtField12.BackColor = System.Drawing.SystemColors.Info
        Me.txtField12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField12.Location = New System.Drawing.Point(433, 426)
        Me.txtField12.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField12.MaxLength = 20
        Me.txtField12.Name = "txtField12"
        Me.txtField12.Size = New System.Drawing.Size(112, 21)
        Me.txtField12.TabIndex = 13
        Me.txtField12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField10
        '
        Me.txtField10.BackColor = System.Drawing.SystemColors.Info
        Me.txtField10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField10.Location = New System.Drawing.Point(572, 381)
        Me.txtField10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField10.MaxLength = 20
        Me.txtField10.Name = "txtField10"
        Me.txtField10.Size = New System.Drawing.Size(112, 21)
        Me.txtField10.TabIndex = 12
        Me.txtField10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbBoxNumber
        '
        Me.cmbBoxNumber.BackColor = System.Drawing.SystemColors.Info
        Me.cmbBoxNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBoxNumber.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBoxNumber.FormattingEnabled = True
        Me.cmbBoxNumber.Location = New System.Drawing.Point(722, 13)
        Me.cmbBoxNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbBoxNumber.Name = "cmbBoxNumber"
        Me.cmbBoxNumber.Size = New System.Drawing.Size(115, 23)
        Me.cmbBoxNumber.TabIndex = 20
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(606, 16)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 16)
        Me.Label12.TabIndex = 85
        Me.Label12.Text = "Box No."
        '
        'txtField2b
        '
        Me.txtField2b.BackColor = System.Drawing.SystemColors.Info
        Me.txtField2b.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField2b.Location = New System.Drawing.Point(572, 163)
        Me.txtField2b.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField2b.MaxLength = 20
        Me.txtField2b.Name = "txtField2b"
        Me.txtField2b.Size = New System.Drawing.Size(112, 21)
        Me.txtField2b.TabIndex = 3
        Me.txtField2b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField9
        '
        Me.txtField9.BackColor = System.Drawing.SystemColors.Info
        Me.txtField9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField9.Location = New System.Drawing.Point(433, 381)
        Me.txtField9.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField9.MaxLength = 20
        Me.txtField9.Name = "txtField9"
        Me.txtField9.Size = New System.Drawing.Size(112, 21)
        Me.txtField9.TabIndex = 11
        Me.txtField9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField7
        '
        Me.txtField7.BackColor = System.Drawing.SystemColors.Info
        Me.txtField7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField7.Location = New System.Drawing.Point(433, 342)
        Me.txtField7.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField7.MaxLength = 20
        Me.txtField7.Name = "txtField7"
        Me.txtField7.Size = New System.Drawing.Size(112, 21)
        Me.txtField7.TabIndex = 10
        Me.txtField7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField8
        '
        Me.txtField8.BackColor = System.Drawing.SystemColors.Info
        Me.txtField8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField8.Location = New System.Drawing.Point(572, 342)
        Me.txtField8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField8.MaxLength = 20
        Me.txtField8.Name = "txtField8"
        Me.txtField8.Size = New System.Drawing.Size(112, 21)
        Me.txtField8.TabIndex = 81
        '
        'txtField6
        '
        Me.txtField6.BackColor = System.Drawing.SystemColors.Info
        Me.txtField6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField6.Location = New System.Drawing.Point(572, 294)
        Me.txtField6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField6.MaxLength = 20
        Me.txtField6.Name = "txtField6"
        Me.txtField6.Size = New System.Drawing.Size(112, 21)
        Me.txtField6.TabIndex = 9
        Me.txtField6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5
        '
        Me.txtField5.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5.Location = New System.Drawing.Point(433, 294)
        Me.txtField5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5.MaxLength = 20
        Me.txtField5.Name = "txtField5"
        Me.txtField5.Size = New System.Drawing.Size(112, 21)
        Me.txtField5.TabIndex = 8
        Me.txtField5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField4
        '
        Me.txtField4.BackColor = System.Drawing.SystemColors.Info
        Me.txtField4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField4.Location = New System.Drawing.Point(572, 265)
        Me.txtField4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField4.MaxLength = 20
        Me.txtField4.Name = "txtField4"
        Me.txtField4.Size = New System.Drawing.Size(112, 21)
        Me.txtField4.TabIndex = 7
        Me.txtField4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField3
        '
        Me.txtField3.BackColor = System.Drawing.SystemColors.Info
        Me.txtField3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField3.Location = New System.Drawing.Point(433, 265)
        Me.txtField3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField3.MaxLength = 20
        Me.txtField3.Name = "txtField3"
        Me.txtField3.Size = New System.Drawing.Size(112, 21)
        Me.txtField3.TabIndex = 6
        Me.txtField3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField2f
        '
        Me.txtField2f.BackColor = System.Drawing.SystemColors.Info
        Me.txtField2f.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField2f.Location = New System.Drawing.Point(572, 228)
        Me.txtField2f.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField2f.MaxLength = 20
        Me.txtField2f.Name = "txtField2f"
        Me.txtField2f.Size = New System.Drawing.Size(112, 21)
        Me.txtField2f.TabIndex = 5
        Me.txtField2f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField2e
        '
        Me.txtField2e.BackColor = System.Drawing.SystemColors.Info
        Me.txtField2e.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField2e.Location = New System.Drawing.Point(433, 228)
        Me.txtField2e.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField2e.MaxLength = 20
        Me.txtField2e.Name = "txtField2e"
        Me.txtField2e.Size = New System.Drawing.Size(112, 21)
        Me.txtField2e.TabIndex = 4
        Me.txtField2e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(368, 468)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 74
        Me.CheckBox1.TabStop = False
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'txtField2a
        '
        Me.txtField2a.BackColor = System.Drawing.SystemColors.Info
        Me.txtField2a.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField2a.Location = New System.Drawing.Point(433, 163)
        Me.txtField2a.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField2a.MaxLength = 20
        Me.txtField2a.Name = "txtField2a"
        Me.txtField2a.Size = New System.Drawing.Size(112, 21)
        Me.txtField2a.TabIndex = 2
        Me.txtField2a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField1b
        '
        Me.txtField1b.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1b.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1b.Location = New System.Drawing.Point(433, 124)
        Me.txtField1b.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1b.MaxLength = 20
        Me.txtField1b.Name = "txtField1b"
        Me.txtField1b.Size = New System.Drawing.Size(112, 21)
        Me.txtField1b.TabIndex = 1
        Me.txtField1b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField1a
        '
        Me.txtField1a.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1a.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1a.Location = New System.Drawing.Point(433, 76)
        Me.txtField1a.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1a.MaxLength = 20
        Me.txtField1a.Name = "txtField1a"
        Me.txtField1a.Size = New System.Drawing.Size(112, 21)
        Me.txtField1a.TabIndex = 0
        Me.txtField1a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVendorID
        '
        Me.txtVendorID.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorID.Enabled = False
        Me.txtVendorID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorID.Location = New System.Drawing.Point(80, 468)
        Me.txtVendorID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorID.MaxLength = 20
        Me.txtVendorID.Name = "txtVendorID"
        Me.txtVendorID.ReadOnly = True
        Me.txtVendorID.Size = New System.Drawing.Size(141, 21)
        Me.txtVendorID.TabIndex = 73
        '
        'txtVendorAddress3
        '
        Me.txtVendorAddress3.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorAddress3.Enabled = False
        Me.txtVendorAddress3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorAddress3.Location = New System.Drawing.Point(80, 370)
        Me.txtVendorAddress3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAddress3.MaxLength = 20
        Me.txtVendorAddress3.Name = "txtVendorAddress3"
        Me.txtVendorAddress3.ReadOnly = True
        Me.txtVendorAddress3.Size = New System.Drawing.Size(303, 21)
        Me.txtVendorAddress3.TabIndex = 72
        '
        'txtVendorAddress2
        '
        Me.txtVendorAddress2.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorAddress2.Enabled = False
        Me.txtVendorAddress2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorAddress2.Location = New System.Drawing.Point(80, 327)
        Me.txtVendorAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAddress2.MaxLength = 20
        Me.txtVendorAddress2.Name = "txtVendorAddress2"
        Me.txtVendorAddress2.ReadOnly = True
        Me.txtVendorAddress2.Size = New System.Drawing.Size(303, 21)
        Me.txtVendorAddress2.TabIndex = 71
        '
        'txtVendorAddress1
        '
        Me.txtVendorAddress1.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorAddress1.Enabled = False
        Me.txtVendorAddress1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorAddress1.Location = New System.Drawing.Point(80, 277)
        Me.txtVendorAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAddress1.MaxLength = 20
        Me.txtVendorAddress1.Name = "txtVendorAddress1"
        Me.txtVendorAddress1.ReadOnly = True
        Me.txtVendorAddress1.Size = New System.Drawing.Size(303, 21)
        Me.txtVendorAddress1.TabIndex = 70
        '
        'txtVendorName
        '
        Me.txtVendorName.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorName.Enabled = False
        Me.txtVendorName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorName.Location = New System.Drawing.Point(80, 257)
        Me.txtVendorName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorName.MaxLength = 20
        Me.txtVendorName.Name = "txtVendorName"
        Me.txtVendorName.ReadOnly = True
        Me.txtVendorName.Size = New System.Drawing.Size(303, 21)
        Me.txtVendorName.TabIndex = 69
        '
        'txtVendorFederalID
        '
        Me.txtVendorFederalID.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorFederalID.Enabled = False
        Me.txtVendorFederalID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorFederalID.Location = New System.Drawing.Point(247, 228)
        Me.txtVendorFederalID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorFederalID.MaxLength = 20
        Me.txtVendorFederalID.Name = "txtVendorFederalID"
        Me.txtVendorFederalID.ReadOnly = True
        Me.txtVendorFederalID.Size = New System.Drawing.Size(136, 21)
        Me.txtVendorFederalID.TabIndex = 68
        '
        'txtPhone
        '
        Me.txtPhone.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhone.Enabled = False
        Me.txtPhone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.Location = New System.Drawing.Point(260, 60)
        Me.txtPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPhone.MaxLength = 20
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.ReadOnly = True
        Me.txtPhone.Size = New System.Drawing.Size(123, 21)
        Me.txtPhone.TabIndex = 67
        '
        'txtAddress3
        '
        Me.txtAddress3.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddress3.Enabled = False
        Me.txtAddress3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress3.Location = New System.Drawing.Point(80, 160)
        Me.txtAddress3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddress3.MaxLength = 20
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress3.ReadOnly = True
        Me.txtAddress3.Size = New System.Drawing.Size(303, 21)
        Me.txtAddress3.TabIndex = 66
        '
        'txtAddress2
        '
        Me.txtAddress2.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddress2.Enabled = False
        Me.txtAddress2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress2.Location = New System.Drawing.Point(80, 135)
        Me.txtAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddress2.MaxLength = 20
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.ReadOnly = True
        Me.txtAddress2.Size = New System.Drawing.Size(303, 21)
        Me.txtAddress2.TabIndex = 65
        '
        'txtAddress1
        '
        Me.txtAddress1.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddress1.Enabled = False
        Me.txtAddress1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress1.Location = New System.Drawing.Point(80, 110)
        Me.txtAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddress1.MaxLength = 20
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.ReadOnly = True
        Me.txtAddress1.Size = New System.Drawing.Size(303, 21)
        Me.txtAddress1.TabIndex = 64
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.SystemColors.Window
        Me.txtName.Enabled = False
        Me.txtName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(80, 85)
        Me.txtName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtName.MaxLength = 20
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(303, 21)
        Me.txtName.TabIndex = 63
        '
        'chkCorrected
        '
        Me.chkCorrected.AutoSize = True
        Me.chkCorrected.BackColor = System.Drawing.Color.Transparent
        Me.chkCorrected.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCorrected.Location = New System.Drawing.Point(340, 36)
        Me.chkCorrected.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCorrected.Name = "chkCorrected"
        Me.chkCorrected.Size = New System.Drawing.Size(15, 14)
        Me.chkCorrected.TabIndex = 58
        Me.chkCorrected.TabStop = False
        Me.chkCorrected.UseVisualStyleBackColor = False
        '
        'chkVoid
        '
        Me.chkVoid.AutoSize = True
        Me.chkVoid.BackColor = System.Drawing.Color.Transparent
        Me.chkVoid.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVoid.Location = New System.Drawing.Point(260, 36)
        Me.chkVoid.Margin = New System.Windows.Forms.Padding(4)
        Me.chkVoid.Name = "chkVoid"
        Me.chkVoid.Size = New System.Drawing.Size(15, 14)
        Me.chkVoid.TabIndex = 56
        Me.chkVoid.TabStop = False
        Me.chkVoid.UseVisualStyleBackColor = False
        '
        'txtFederalID
        '
        Me.txtFederalID.BackColor = System.Drawing.SystemColors.Window
        Me.txtFederalID.Enabled = False
        Me.txtFederalID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFederalID.Location = New System.Drawing.Point(80, 228)
        Me.txtFederalID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFederalID.MaxLength = 20
        Me.txtFederalID.Name = "txtFederalID"
        Me.txtFederalID.ReadOnly = True
        Me.txtFederalID.Size = New System.Drawing.Size(151, 21)
        Me.txtFederalID.TabIndex = 62
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(727, 16)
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
        Me.ActOk.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActOk.Location = New System.Drawing.Point(609, 16)
        Me.ActOk.Margin = New System.Windows.Forms.Padding(4)
        Me.ActOk.Name = "ActOk"
        Me.ActOk.Size = New System.Drawing.Size(110, 35)
        Me.ActOk.TabIndex = 0
        Me.ActOk.Text = "OK"
        Me.ActOk.UseVisualStyleBackColor = True
        '
        'Form_1099_DIV
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.ActCancel
        Me.CaptionFont = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientSize = New System.Drawing.Size(850, 648)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_1099_DIV"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "1099-DIV"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents txtField2a As System.Windows.Forms.TextBox
    Friend WithEvents txtField1b As System.Windows.Forms.TextBox
    Friend WithEvents txtField1a As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorID As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorName As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorFederalID As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents chkCorrected As System.Windows.Forms.CheckBox
    Friend WithEvents chkVoid As System.Windows.Forms.CheckBox
    Friend WithEvents txtFederalID As System.Windows.Forms.TextBox
    Friend WithEvents txtField9 As System.Windows.Forms.TextBox
    Friend WithEvents txtField7 As System.Windows.Forms.TextBox
    Friend WithEvents txtField8 As System.Windows.Forms.TextBox
    Friend WithEvents txtField6 As System.Windows.Forms.TextBox
    Friend WithEvents txtField5 As System.Windows.Forms.TextBox
    Friend WithEvents txtField4 As System.Windows.Forms.TextBox
    Friend WithEvents txtField3 As System.Windows.Forms.TextBox
    Friend WithEvents txtField2f As System.Windows.Forms.TextBox
    Friend WithEvents txtField2e As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtField2b As System.Windows.Forms.TextBox
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActOk As C1.Win.C1Input.C1Button
    Friend WithEvents cmbBoxNumber As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtField16_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField15_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField14_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField16_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtField15_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtField14_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtField12 As System.Windows.Forms.TextBox
    Friend WithEvents txtField10 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents txtField13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents txtField2d As System.Windows.Forms.TextBox
    Friend WithEvents txtField2c As System.Windows.Forms.TextBox
End Class
