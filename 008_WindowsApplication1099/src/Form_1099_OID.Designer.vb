<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_1099_OID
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
        Me.ActCancel = New C1.Win.C1Input.C1Button()
        Me.ActOk = New C1.Win.C1Input.C1Button()
        Me.txtField13_2 = New System.Windows.Forms.TextBox()
        Me.txtField12_2 = New System.Windows.Forms.TextBox()
        Me.txtField11_2 = New System.Windows.Forms.TextBox()
        Me.txtField13_1 = New System.Windows.Forms.TextBox()
        Me.txtField12_1 = New System.Windows.Forms.TextBox()
        Me.txtField11_1 = New System.Windows.Forms.TextBox()
        Me.txtField9 = New System.Windows.Forms.TextBox()
        Me.txtField8 = New System.Windows.Forms.TextBox()
        Me.txtField7_3 = New System.Windows.Forms.TextBox()
        Me.txtField7_2 = New System.Windows.Forms.TextBox()
        Me.txtField6 = New System.Windows.Forms.TextBox()
        Me.cmbBoxNumber = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.txtField7_1 = New System.Windows.Forms.TextBox()
        Me.txtField5 = New System.Windows.Forms.TextBox()
        Me.txtField4 = New System.Windows.Forms.TextBox()
        Me.txtField3 = New System.Windows.Forms.TextBox()
        Me.txtField2 = New System.Windows.Forms.TextBox()
        Me.txtField1 = New System.Windows.Forms.TextBox()
        Me.txtVendorID = New System.Windows.Forms.TextBox()
        Me.txtVendorAddress3 = New System.Windows.Forms.TextBox()
        Me.txtVendorAddress2 = New System.Windows.Forms.TextBox()
        Me.txtVendorAddress1 = New System.Windows.Forms.TextBox()
        Me.txtVendorName = New System.Windows.Forms.TextBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.txtField11 = New System.Windows.Forms.TextBox()
        Me.txtField10 = New System.Windows.Forms.TextBox()
        Me.txtVendorFederalID = New System.Windows.Forms.TextBox()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.txtAddress3 = New System.Windows.Forms.TextBox()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.chkCorrected = New System.Windows.Forms.CheckBox()
        Me.chkVoid = New System.Windows.Forms.CheckBox()
        Me.txtFederalID = New System.Windows.Forms.TextBox()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.ActOk.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActOk.Location = New System.Drawing.Point(609, 16)
        Me.ActOk.Margin = New System.Windows.Forms.Padding(4)
        Me.ActOk.Name = "ActOk"
        Me.ActOk.Size = New System.Drawing.Size(110, 35)
        Me.ActOk.TabIndex = 0
        Me.ActOk.Text = "Yes, Save"
        Me.ActOk.UseVisualStyleBackColor = True
        '
        'txtField13_2
        '
        Me.txtField13_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField13_2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField13_2.Location = New System.Drawing.Point(588, 483)
        Me.txtField13_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField13_2.MaxLength = 20
        Me.txtField13_2.Name = "txtField13_2"
        Me.txtField13_2.Size = New System.Drawing.Size(98, 21)
        Me.txtField13_2.TabIndex = 17
        Me.txtField13_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField12_2
        '
        Me.txtField12_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField12_2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField12_2.Location = New System.Drawing.Point(457, 483)
        Me.txtField12_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField12_2.MaxLength = 20
        Me.txtField12_2.Name = "txtField12_2"
        Me.txtField12_2.Size = New System.Drawing.Size(114, 21)
        Me.txtField12_2.TabIndex = 16
        '
        'txtField11_2
        '
        Me.txtField11_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField11_2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField11_2.Location = New System.Drawing.Point(411, 483)
        Me.txtField11_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField11_2.MaxLength = 20
        Me.txtField11_2.Name = "txtField11_2"
        Me.txtField11_2.Size = New System.Drawing.Size(38, 21)
        Me.txtField11_2.TabIndex = 15
        '
        'txtField13_1
        '
        Me.txtField13_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField13_1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField13_1.Location = New System.Drawing.Point(588, 461)
        Me.txtField13_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField13_1.MaxLength = 20
        Me.txtField13_1.Name = "txtField13_1"
        Me.txtField13_1.Size = New System.Drawing.Size(98, 21)
        Me.txtField13_1.TabIndex = 14
        Me.txtField13_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField12_1
        '
        Me.txtField12_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField12_1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField12_1.Location = New System.Drawing.Point(457, 461)
        Me.txtField12_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField12_1.MaxLength = 20
        Me.txtField12_1.Name = "txtField12_1"
        Me.txtField12_1.Size = New System.Drawing.Size(114, 21)
        Me.txtField12_1.TabIndex = 13
        '
        'txtField11_1
        '
        Me.txtField11_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField11_1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField11_1.Location = New System.Drawing.Point(411, 461)
        Me.txtField11_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField11_1.MaxLength = 20
        Me.txtField11_1.Name = "txtField11_1"
        Me.txtField11_1.Size = New System.Drawing.Size(38, 21)
        Me.txtField11_1.TabIndex = 12
        '
        'txtField9
        '
        Me.txtField9.BackColor = System.Drawing.SystemColors.Info
        Me.txtField9.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField9.Location = New System.Drawing.Point(564, 377)
        Me.txtField9.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField9.MaxLength = 20
        Me.txtField9.Name = "txtField9"
        Me.txtField9.Size = New System.Drawing.Size(114, 21)
        Me.txtField9.TabIndex = 10
        Me.txtField9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField8
        '
        Me.txtField8.BackColor = System.Drawing.SystemColors.Info
        Me.txtField8.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField8.Location = New System.Drawing.Point(428, 377)
        Me.txtField8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField8.MaxLength = 20
        Me.txtField8.Name = "txtField8"
        Me.txtField8.Size = New System.Drawing.Size(114, 21)
        Me.txtField8.TabIndex = 9
        Me.txtField8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField7_3
        '
        Me.txtField7_3.BackColor = System.Drawing.SystemColors.Info
        Me.txtField7_3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField7_3.Location = New System.Drawing.Point(428, 329)
        Me.txtField7_3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField7_3.MaxLength = 20
        Me.txtField7_3.Name = "txtField7_3"
        Me.txtField7_3.Size = New System.Drawing.Size(258, 21)
        Me.txtField7_3.TabIndex = 8
        '
        'txtField7_2
        '
        Me.txtField7_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField7_2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField7_2.Location = New System.Drawing.Point(428, 304)
        Me.txtField7_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField7_2.MaxLength = 20
        Me.txtField7_2.Name = "txtField7_2"
        Me.txtField7_2.Size = New System.Drawing.Size(258, 21)
        Me.txtField7_2.TabIndex = 7
        '
        'txtField6
        '
        Me.txtField6.BackColor = System.Drawing.SystemColors.Info
        Me.txtField6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField6.Location = New System.Drawing.Point(564, 246)
        Me.txtField6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField6.MaxLength = 20
        Me.txtField6.Name = "txtField6"
        Me.txtField6.Size = New System.Drawing.Size(122, 21)
        Me.txtField6.TabIndex = 5
        Me.txtField6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbBoxNumber
        '
        Me.cmbBoxNumber.BackColor = System.Drawing.SystemColors.Info
        Me.cmbBoxNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBoxNumber.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBoxNumber.FormattingEnabled = True
        Me.cmbBoxNumber.Location = New System.Drawing.Point(727, 16)
        Me.cmbBoxNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbBoxNumber.Name = "cmbBoxNumber"
        Me.cmbBoxNumber.Size = New System.Drawing.Size(110, 23)
        Me.cmbBoxNumber.TabIndex = 17
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(606, 19)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 16)
        Me.Label12.TabIndex = 80
        Me.Label12.Text = "Box Number"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(377, 428)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 21
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(377, 468)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 20
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'txtField7_1
        '
        Me.txtField7_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField7_1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField7_1.Location = New System.Drawing.Point(428, 279)
        Me.txtField7_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField7_1.MaxLength = 20
        Me.txtField7_1.Name = "txtField7_1"
        Me.txtField7_1.Size = New System.Drawing.Size(258, 21)
        Me.txtField7_1.TabIndex = 6
        '
        'txtField5
        '
        Me.txtField5.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5.Location = New System.Drawing.Point(428, 246)
        Me.txtField5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5.MaxLength = 20
        Me.txtField5.Name = "txtField5"
        Me.txtField5.Size = New System.Drawing.Size(114, 21)
        Me.txtField5.TabIndex = 4
        Me.txtField5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField4
        '
        Me.txtField4.BackColor = System.Drawing.SystemColors.Info
        Me.txtField4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField4.Location = New System.Drawing.Point(564, 197)
        Me.txtField4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField4.MaxLength = 20
        Me.txtField4.Name = "txtField4"
        Me.txtField4.Size = New System.Drawing.Size(122, 21)
        Me.txtField4.TabIndex = 3
        Me.txtField4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField3
        '
        Me.txtField3.BackColor = System.Drawing.SystemColors.Info
        Me.txtField3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField3.Location = New System.Drawing.Point(428, 197)
        Me.txtField3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField3.MaxLength = 20
        Me.txtField3.Name = "txtField3"
        Me.txtField3.Size = New System.Drawing.Size(114, 21)
        Me.txtField3.TabIndex = 2
        Me.txtField3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField2
        '
        Me.txtField2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField2.Location = New System.Drawing.Point(428, 161)
        Me.txtField2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField2.MaxLength = 20
        Me.txtField2.Name = "txtField2"
        Me.txtField2.Size = New System.Drawing.Size(114, 21)
        Me.txtField2.TabIndex = 1
        Me.txtField2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField1
        '
        Me.txtField1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1.Location = New System.Drawing.Point(428, 76)
        Me.txtField1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1.MaxLength = 20
        Me.txtField1.Name = "txtField1"
        Me.txtField1.Size = New System.Drawing.Size(114, 21)
        Me.txtField1.TabIndex = 0
        Me.txtField1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVendorID
        '
        Me.txtVendorID.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorID.Enabled = False
        Me.txtVendorID.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorID.Location = New System.Drawing.Point(77, 474)
        Me.txtVendorID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorID.MaxLength = 20
        Me.txtVendorID.Name = "txtVendorID"
        Me.txtVendorID.ReadOnly = True
        Me.txtVendorID.Size = New System.Drawing.Size(143, 21)
        Me.txtVendorID.TabIndex = 73
        '
        'txtVendorAddress3
        '
        Me.txtVendorAddress3.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorAddress3.Enabled = False
        Me.txtVendorAddress3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorAddress3.Location = New System.Drawing.Point(77, 377)
        Me.txtVendorAddress3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAddress3.MaxLength = 20
        Me.txtVendorAddress3.Name = "txtVendorAddress3"
        Me.txtVendorAddress3.ReadOnly = True
        Me.txtVendorAddress3.Size = New System.Drawing.Size(315, 21)
        Me.txtVendorAddress3.TabIndex = 72
        '
        'txtVendorAddress2
        '
        Me.txtVendorAddress2.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorAddress2.Enabled = False
        Me.txtVendorAddress2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorAddress2.Location = New System.Drawing.Point(77, 326)
        Me.txtVendorAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAddress2.MaxLength = 20
        Me.txtVendorAddress2.Name = "txtVendorAddress2"
        Me.txtVendorAddress2.ReadOnly = True
        Me.txtVendorAddress2.Size = New System.Drawing.Size(315, 21)
        Me.txtVendorAddress2.TabIndex = 71
        '
        'txtVendorAddress1
        '
        Me.txtVendorAddress1.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorAddress1.Enabled = False
        Me.txtVendorAddress1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorAddress1.Location = New System.Drawing.Point(77, 281)
        Me.txtVendorAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAddress1.MaxLength = 20
        Me.txtVendorAddress1.Name = "txtVendorAddress1"
        Me.txtVendorAddress1.ReadOnly = True
        Me.txtVendorAddress1.Size = New System.Drawing.Size(315, 21)
        Me.txtVendorAddress1.TabIndex = 70
        '
        'txtVendorName
        '
        Me.txtVendorName.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorName.Enabled = False
        Me.txtVendorName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorName.Location = New System.Drawing.Point(77, 260)
        Me.txtVendorName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorName.MaxLength = 20
        Me.txtVendorName.Name = "txtVendorName"
        Me.txtVendorName.ReadOnly = True
        Me.txtVendorName.Size = New System.Drawing.Size(315, 21)
        Me.txtVendorName.TabIndex = 69
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.AutoScroll = True
        Me.SplitContainer1.Panel1.BackgroundImage = Global.WindowsApplication_1099.My.Resources.Resources.f1099oid_23
        Me.SplitContainer1.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField11)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField10)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField13_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField12_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField11_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField13_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField12_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField11_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField9)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField8)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField7_3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField7_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmbBoxNumber)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label12)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField7_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1)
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
        Me.SplitContainer1.TabIndex = 1
        Me.SplitContainer1.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(601, 161)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.MaxLength = 20
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(41, 21)
        Me.TextBox1.TabIndex = 81
        Me.TextBox1.Visible = False
        '
        'txtField11
        '
        Me.txtField11.BackColor = System.Drawing.SystemColors.Info
        Me.txtField11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField11.Location = New System.Drawing.Point(564, 428)
        Me.txtField11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField11.MaxLength = 20
        Me.txtField11.Name = "txtField11"
        Me.txtField11.Size = New System.Drawing.Size(114, 21)
        Me.txtField11.TabIndex = 12
        Me.txtField11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField10
        '
        Me.txtField10.BackColor = System.Drawing.SystemColors.Info
        Me.txtField10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField10.Location = New System.Drawing.Point(428, 428)
        Me.txtField10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField10.MaxLength = 20
        Me.txtField10.Name = "txtField10"
        Me.txtField10.Size = New System.Drawing.Size(114, 21)
        Me.txtField10.TabIndex = 11
        Me.txtField10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVendorFederalID
        '
        Me.txtVendorFederalID.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorFederalID.Enabled = False
        Me.txtVendorFederalID.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorFederalID.Location = New System.Drawing.Point(245, 231)
        Me.txtVendorFederalID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorFederalID.MaxLength = 20
        Me.txtVendorFederalID.Name = "txtVendorFederalID"
        Me.txtVendorFederalID.ReadOnly = True
        Me.txtVendorFederalID.Size = New System.Drawing.Size(147, 21)
        Me.txtVendorFederalID.TabIndex = 68
        '
        'txtPhone
        '
        Me.txtPhone.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhone.Enabled = False
        Me.txtPhone.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.Location = New System.Drawing.Point(263, 61)
        Me.txtPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPhone.MaxLength = 20
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.ReadOnly = True
        Me.txtPhone.Size = New System.Drawing.Size(129, 21)
        Me.txtPhone.TabIndex = 67
        '
        'txtAddress3
        '
        Me.txtAddress3.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddress3.Enabled = False
        Me.txtAddress3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress3.Location = New System.Drawing.Point(77, 161)
        Me.txtAddress3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddress3.MaxLength = 20
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress3.ReadOnly = True
        Me.txtAddress3.Size = New System.Drawing.Size(315, 21)
        Me.txtAddress3.TabIndex = 66
        '
        'txtAddress2
        '
        Me.txtAddress2.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddress2.Enabled = False
        Me.txtAddress2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress2.Location = New System.Drawing.Point(77, 136)
        Me.txtAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddress2.MaxLength = 20
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.ReadOnly = True
        Me.txtAddress2.Size = New System.Drawing.Size(315, 21)
        Me.txtAddress2.TabIndex = 65
        '
        'txtAddress1
        '
        Me.txtAddress1.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddress1.Enabled = False
        Me.txtAddress1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress1.Location = New System.Drawing.Point(77, 111)
        Me.txtAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddress1.MaxLength = 20
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.ReadOnly = True
        Me.txtAddress1.Size = New System.Drawing.Size(315, 21)
        Me.txtAddress1.TabIndex = 64
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.SystemColors.Window
        Me.txtName.Enabled = False
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(77, 86)
        Me.txtName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtName.MaxLength = 20
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(315, 21)
        Me.txtName.TabIndex = 63
        '
        'chkCorrected
        '
        Me.chkCorrected.AutoSize = True
        Me.chkCorrected.BackColor = System.Drawing.Color.Transparent
        Me.chkCorrected.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCorrected.Location = New System.Drawing.Point(339, 34)
        Me.chkCorrected.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCorrected.Name = "chkCorrected"
        Me.chkCorrected.Size = New System.Drawing.Size(15, 14)
        Me.chkCorrected.TabIndex = 19
        Me.chkCorrected.UseVisualStyleBackColor = False
        '
        'chkVoid
        '
        Me.chkVoid.AutoSize = True
        Me.chkVoid.BackColor = System.Drawing.Color.Transparent
        Me.chkVoid.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVoid.Location = New System.Drawing.Point(261, 34)
        Me.chkVoid.Margin = New System.Windows.Forms.Padding(4)
        Me.chkVoid.Name = "chkVoid"
        Me.chkVoid.Size = New System.Drawing.Size(15, 14)
        Me.chkVoid.TabIndex = 18
        Me.chkVoid.UseVisualStyleBackColor = False
        '
        'txtFederalID
        '
        Me.txtFederalID.BackColor = System.Drawing.SystemColors.Window
        Me.txtFederalID.Enabled = False
        Me.txtFederalID.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFederalID.Location = New System.Drawing.Point(77, 231)
        Me.txtFederalID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFederalID.MaxLength = 20
        Me.txtFederalID.Name = "txtFederalID"
        Me.txtFederalID.ReadOnly = True
        Me.txtFederalID.Size = New System.Drawing.Size(143, 21)
        Me.txtFederalID.TabIndex = 62
        '
        'Form_1099_OID
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(850, 648)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_1099_OID"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Original Issued Discount (1099-OID)"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActOk As C1.Win.C1Input.C1Button
    Friend WithEvents txtField13_2 As TextBox
    Friend WithEvents txtField12_2 As TextBox
    Friend WithEvents txtField11_2 As TextBox
    Friend WithEvents txtField13_1 As TextBox
    Friend WithEvents txtField12_1 As TextBox
    Friend WithEvents txtField11_1 As TextBox
    Friend WithEvents txtField9 As TextBox
    Friend WithEvents txtField8 As TextBox
    Friend WithEvents txtField7_3 As TextBox
    Friend WithEvents txtField7_2 As TextBox
    Friend WithEvents txtField6 As TextBox
    Friend WithEvents cmbBoxNumber As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents txtField7_1 As TextBox
    Friend WithEvents txtField5 As TextBox
    Friend WithEvents txtField4 As TextBox
    Friend WithEvents txtField3 As TextBox
    Friend WithEvents txtField2 As TextBox
    Friend WithEvents txtField1 As TextBox
    Friend WithEvents txtVendorID As TextBox
    Friend WithEvents txtVendorAddress3 As TextBox
    Friend WithEvents txtVendorAddress2 As TextBox
    Friend WithEvents txtVendorAddress1 As TextBox
    Friend WithEvents txtVendorName As TextBox
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents txtField10 As TextBox
    Friend WithEvents txtVendorFederalID As TextBox
    Friend WithEvents txtPhone As TextBox
    Friend WithEvents txtAddress3 As TextBox
    Friend WithEvents txtAddress2 As TextBox
    Friend WithEvents txtAddress1 As TextBox
    Friend WithEvents txtName As TextBox
    Friend WithEvents chkCorrected As CheckBox
    Friend WithEvents chkVoid As CheckBox
    Friend WithEvents txtFederalID As TextBox
    Friend WithEvents txtField11 As TextBox
    Friend WithEvents TextBox1 As TextBox
End Class
