<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_1099_B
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
        Me.txtField16_2 = New System.Windows.Forms.TextBox()
        Me.txtField15_2 = New System.Windows.Forms.TextBox()
        Me.txtField14_2 = New System.Windows.Forms.TextBox()
        Me.txtField16_1 = New System.Windows.Forms.TextBox()
        Me.txtField15_1 = New System.Windows.Forms.TextBox()
        Me.txtField14_1 = New System.Windows.Forms.TextBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.txtField1a = New System.Windows.Forms.TextBox()
        Me.txtField1 = New System.Windows.Forms.TextBox()
        Me.cmbBoxNumber = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtField4 = New System.Windows.Forms.TextBox()
        Me.txtField11 = New System.Windows.Forms.TextBox()
        Me.txtField13 = New System.Windows.Forms.TextBox()
        Me.txtField10 = New System.Windows.Forms.TextBox()
        Me.txtField9 = New System.Windows.Forms.TextBox()
        Me.ActOk = New C1.Win.C1Input.C1Button()
        Me.txtField8 = New System.Windows.Forms.TextBox()
        Me.ActCancel = New C1.Win.C1Input.C1Button()
        Me.txtField1g = New System.Windows.Forms.TextBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.txtField1f = New System.Windows.Forms.TextBox()
        Me.txtField1e = New System.Windows.Forms.TextBox()
        Me.txtField1d = New System.Windows.Forms.TextBox()
        Me.txtField1c = New System.Windows.Forms.TextBox()
        Me.txtField1b = New System.Windows.Forms.TextBox()
        Me.txtField0 = New System.Windows.Forms.TextBox()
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
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtField16_2
        '
        Me.txtField16_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField16_2.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField16_2.Location = New System.Drawing.Point(309, 504)
        Me.txtField16_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField16_2.MaxLength = 20
        Me.txtField16_2.Name = "txtField16_2"
        Me.txtField16_2.Size = New System.Drawing.Size(96, 21)
        Me.txtField16_2.TabIndex = 20
        Me.txtField16_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField15_2
        '
        Me.txtField15_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField15_2.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField15_2.Location = New System.Drawing.Point(193, 504)
        Me.txtField15_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField15_2.MaxLength = 20
        Me.txtField15_2.Name = "txtField15_2"
        Me.txtField15_2.Size = New System.Drawing.Size(93, 21)
        Me.txtField15_2.TabIndex = 19
        '
        'txtField14_2
        '
        Me.txtField14_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField14_2.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField14_2.Location = New System.Drawing.Point(92, 504)
        Me.txtField14_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField14_2.MaxLength = 20
        Me.txtField14_2.Name = "txtField14_2"
        Me.txtField14_2.Size = New System.Drawing.Size(79, 21)
        Me.txtField14_2.TabIndex = 18
        '
        'txtField16_1
        '
        Me.txtField16_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField16_1.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField16_1.Location = New System.Drawing.Point(309, 483)
        Me.txtField16_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField16_1.MaxLength = 20
        Me.txtField16_1.Name = "txtField16_1"
        Me.txtField16_1.Size = New System.Drawing.Size(96, 21)
        Me.txtField16_1.TabIndex = 17
        Me.txtField16_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField15_1
        '
        Me.txtField15_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField15_1.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField15_1.Location = New System.Drawing.Point(193, 483)
        Me.txtField15_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField15_1.MaxLength = 20
        Me.txtField15_1.Name = "txtField15_1"
        Me.txtField15_1.Size = New System.Drawing.Size(93, 21)
        Me.txtField15_1.TabIndex = 16
        '
        'txtField14_1
        '
        Me.txtField14_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField14_1.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField14_1.Location = New System.Drawing.Point(92, 483)
        Me.txtField14_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField14_1.MaxLength = 20
        Me.txtField14_1.Name = "txtField14_1"
        Me.txtField14_1.Size = New System.Drawing.Size(79, 21)
        Me.txtField14_1.TabIndex = 15
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox8.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox8.Location = New System.Drawing.Point(661, 368)
        Me.CheckBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox8.TabIndex = 30
        Me.CheckBox8.TabStop = False
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox7.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox7.Location = New System.Drawing.Point(528, 368)
        Me.CheckBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox7.TabIndex = 29
        Me.CheckBox7.TabStop = False
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox6.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox6.Location = New System.Drawing.Point(528, 350)
        Me.CheckBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 28
        Me.CheckBox6.TabStop = False
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox5.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.Location = New System.Drawing.Point(661, 318)
        Me.CheckBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 27
        Me.CheckBox5.TabStop = False
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'txtField1a
        '
        Me.txtField1a.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1a.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1a.Location = New System.Drawing.Point(416, 129)
        Me.txtField1a.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1a.MaxLength = 20
        Me.txtField1a.Name = "txtField1a"
        Me.txtField1a.Size = New System.Drawing.Size(266, 21)
        Me.txtField1a.TabIndex = 1
        '
        'txtField1
        '
        Me.txtField1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1.Location = New System.Drawing.Point(416, 93)
        Me.txtField1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1.MaxLength = 20
        Me.txtField1.Name = "txtField1"
        Me.txtField1.Size = New System.Drawing.Size(171, 21)
        Me.txtField1.TabIndex = 0
        '
        'cmbBoxNumber
        '
        Me.cmbBoxNumber.BackColor = System.Drawing.SystemColors.Info
        Me.cmbBoxNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBoxNumber.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBoxNumber.FormattingEnabled = True
        Me.cmbBoxNumber.Location = New System.Drawing.Point(722, 16)
        Me.cmbBoxNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbBoxNumber.Name = "cmbBoxNumber"
        Me.cmbBoxNumber.Size = New System.Drawing.Size(115, 23)
        Me.cmbBoxNumber.TabIndex = 21
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(606, 19)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 16)
        Me.Label12.TabIndex = 69
        Me.Label12.Text = "BOX NUMBER"
        '
        'txtField4
        '
        Me.txtField4.BackColor = System.Drawing.SystemColors.Info
        Me.txtField4.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField4.Location = New System.Drawing.Point(425, 314)
        Me.txtField4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField4.MaxLength = 20
        Me.txtField4.Name = "txtField4"
        Me.txtField4.Size = New System.Drawing.Size(116, 21)
        Me.txtField4.TabIndex = 8
        Me.txtField4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField11
        '
        Me.txtField11.BackColor = System.Drawing.SystemColors.Info
        Me.txtField11.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField11.Location = New System.Drawing.Point(566, 461)
        Me.txtField11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField11.MaxLength = 20
        Me.txtField11.Name = "txtField11"
        Me.txtField11.Size = New System.Drawing.Size(116, 21)
        Me.txtField11.TabIndex = 12
        Me.txtField11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField13
        '
        Me.txtField13.BackColor = System.Drawing.SystemColors.Info
        Me.txtField13.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField13.Location = New System.Drawing.Point(566, 496)
        Me.txtField13.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField13.MaxLength = 20
        Me.txtField13.Name = "txtField13"
        Me.txtField13.Size = New System.Drawing.Size(116, 21)
        Me.txtField13.TabIndex = 13
        Me.txtField13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField10
        '
        Me.txtField10.BackColor = System.Drawing.SystemColors.Info
        Me.txtField10.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField10.Location = New System.Drawing.Point(425, 461)
        Me.txtField10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField10.MaxLength = 20
        Me.txtField10.Name = "txtField10"
        Me.txtField10.Size = New System.Drawing.Size(116, 21)
        Me.txtField10.TabIndex = 11
        Me.txtField10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField9
        '
        Me.txtField9.BackColor = System.Drawing.SystemColors.Info
        Me.txtField9.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField9.Location = New System.Drawing.Point(566, 411)
        Me.txtField9.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField9.MaxLength = 20
        Me.txtField9.Name = "txtField9"
        Me.txtField9.Size = New System.Drawing.Size(116, 21)
        Me.txtField9.TabIndex = 10
        Me.txtField9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ActOk
        '
        Me.ActOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ActOk.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActOk.Location = New System.Drawing.Point(609, 16)
        Me.ActOk.Margin = New System.Windows.Forms.Padding(4)
        Me.ActOk.Name = "ActOk"
        Me.ActOk.Size = New System.Drawing.Size(110, 35)
        Me.ActOk.TabIndex = 0
        Me.ActOk.Text = "Ok"
        Me.ActOk.UseVisualStyleBackColor = True
        '
        'txtField8
        '
        Me.txtField8.BackColor = System.Drawing.SystemColors.Info
        Me.txtField8.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField8.Location = New System.Drawing.Point(425, 411)
        Me.txtField8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField8.MaxLength = 20
        Me.txtField8.Name = "txtField8"
        Me.txtField8.Size = New System.Drawing.Size(116, 21)
        Me.txtField8.TabIndex = 9
        Me.txtField8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(727, 16)
        Me.ActCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.ActCancel.Name = "ActCancel"
        Me.ActCancel.Size = New System.Drawing.Size(110, 35)
        Me.ActCancel.TabIndex = 1
        Me.ActCancel.Text = "Cancel"
        Me.ActCancel.UseVisualStyleBackColor = True
        '
        'txtField1g
        '
        Me.txtField1g.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1g.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1g.Location = New System.Drawing.Point(566, 229)
        Me.txtField1g.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1g.MaxLength = 20
        Me.txtField1g.Name = "txtField1g"
        Me.txtField1g.Size = New System.Drawing.Size(116, 21)
        Me.txtField1g.TabIndex = 7
        Me.txtField1g.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox4.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.Location = New System.Drawing.Point(661, 286)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 26
        Me.CheckBox4.TabStop = False
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox3.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(528, 286)
        Me.CheckBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 25
        Me.CheckBox3.TabStop = False
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(528, 268)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 24
        Me.CheckBox2.TabStop = False
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(373, 418)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 31
        Me.CheckBox1.TabStop = False
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.Resources.f1099b_20
        Me.SplitContainer1.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox12)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox11)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox10)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox9)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField16_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField15_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField14_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField16_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField15_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField14_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox8)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox7)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1a)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmbBoxNumber)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label12)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField11)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField13)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField10)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField9)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField8)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1g)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1f)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1e)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1d)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1c)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1b)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField0)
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
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox12.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox12.Location = New System.Drawing.Point(661, 266)
        Me.CheckBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox12.TabIndex = 73
        Me.CheckBox12.TabStop = False
        Me.CheckBox12.UseVisualStyleBackColor = False
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox11.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox11.Location = New System.Drawing.Point(522, 500)
        Me.CheckBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox11.TabIndex = 72
        Me.CheckBox11.TabStop = False
        Me.CheckBox11.UseVisualStyleBackColor = False
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox10.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox10.Location = New System.Drawing.Point(380, 452)
        Me.CheckBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox10.TabIndex = 71
        Me.CheckBox10.TabStop = False
        Me.CheckBox10.UseVisualStyleBackColor = False
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox9.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox9.Location = New System.Drawing.Point(528, 250)
        Me.CheckBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox9.TabIndex = 70
        Me.CheckBox9.TabStop = False
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'txtField1f
        '
        Me.txtField1f.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1f.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1f.Location = New System.Drawing.Point(425, 229)
        Me.txtField1f.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1f.MaxLength = 20
        Me.txtField1f.Name = "txtField1f"
        Me.txtField1f.Size = New System.Drawing.Size(116, 21)
        Me.txtField1f.TabIndex = 6
        Me.txtField1f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField1e
        '
        Me.txtField1e.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1e.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1e.Location = New System.Drawing.Point(566, 196)
        Me.txtField1e.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1e.MaxLength = 20
        Me.txtField1e.Name = "txtField1e"
        Me.txtField1e.Size = New System.Drawing.Size(116, 21)
        Me.txtField1e.TabIndex = 5
        Me.txtField1e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField1d
        '
        Me.txtField1d.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1d.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1d.Location = New System.Drawing.Point(425, 196)
        Me.txtField1d.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1d.MaxLength = 20
        Me.txtField1d.Name = "txtField1d"
        Me.txtField1d.Size = New System.Drawing.Size(116, 21)
        Me.txtField1d.TabIndex = 4
        Me.txtField1d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField1c
        '
        Me.txtField1c.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1c.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1c.Location = New System.Drawing.Point(566, 164)
        Me.txtField1c.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1c.MaxLength = 20
        Me.txtField1c.Name = "txtField1c"
        Me.txtField1c.Size = New System.Drawing.Size(116, 21)
        Me.txtField1c.TabIndex = 3
        '
        'txtField1b
        '
        Me.txtField1b.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1b.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1b.Location = New System.Drawing.Point(425, 164)
        Me.txtField1b.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1b.MaxLength = 20
        Me.txtField1b.Name = "txtField1b"
        Me.txtField1b.Size = New System.Drawing.Size(116, 21)
        Me.txtField1b.TabIndex = 2
        '
        'txtField0
        '
        Me.txtField0.BackColor = System.Drawing.SystemColors.Info
        Me.txtField0.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField0.Location = New System.Drawing.Point(76, 445)
        Me.txtField0.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField0.MaxLength = 20
        Me.txtField0.Name = "txtField0"
        Me.txtField0.Size = New System.Drawing.Size(228, 21)
        Me.txtField0.TabIndex = 14
        '
        'txtVendorID
        '
        Me.txtVendorID.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorID.Enabled = False
        Me.txtVendorID.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorID.Location = New System.Drawing.Point(228, 411)
        Me.txtVendorID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorID.MaxLength = 20
        Me.txtVendorID.Name = "txtVendorID"
        Me.txtVendorID.ReadOnly = True
        Me.txtVendorID.Size = New System.Drawing.Size(115, 21)
        Me.txtVendorID.TabIndex = 55
        '
        'txtVendorAddress3
        '
        Me.txtVendorAddress3.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorAddress3.Enabled = False
        Me.txtVendorAddress3.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorAddress3.Location = New System.Drawing.Point(76, 368)
        Me.txtVendorAddress3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAddress3.MaxLength = 20
        Me.txtVendorAddress3.Name = "txtVendorAddress3"
        Me.txtVendorAddress3.ReadOnly = True
        Me.txtVendorAddress3.Size = New System.Drawing.Size(312, 21)
        Me.txtVendorAddress3.TabIndex = 54
        '
        'txtVendorAddress2
        '
        Me.txtVendorAddress2.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorAddress2.Enabled = False
        Me.txtVendorAddress2.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorAddress2.Location = New System.Drawing.Point(76, 330)
        Me.txtVendorAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAddress2.MaxLength = 20
        Me.txtVendorAddress2.Name = "txtVendorAddress2"
        Me.txtVendorAddress2.ReadOnly = True
        Me.txtVendorAddress2.Size = New System.Drawing.Size(312, 21)
        Me.txtVendorAddress2.TabIndex = 53
        '
        'txtVendorAddress1
        '
        Me.txtVendorAddress1.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorAddress1.Enabled = False
        Me.txtVendorAddress1.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorAddress1.Location = New System.Drawing.Point(76, 310)
        Me.txtVendorAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAddress1.MaxLength = 20
        Me.txtVendorAddress1.Name = "txtVendorAddress1"
        Me.txtVendorAddress1.ReadOnly = True
        Me.txtVendorAddress1.Size = New System.Drawing.Size(312, 21)
        Me.txtVendorAddress1.TabIndex = 52
        '
        'txtVendorName
        '
        Me.txtVendorName.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorName.Enabled = False
        Me.txtVendorName.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorName.Location = New System.Drawing.Point(76, 266)
        Me.txtVendorName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorName.MaxLength = 20
        Me.txtVendorName.Name = "txtVendorName"
        Me.txtVendorName.ReadOnly = True
        Me.txtVendorName.Size = New System.Drawing.Size(312, 21)
        Me.txtVendorName.TabIndex = 51
        '
        'txtVendorFederalID
        '
        Me.txtVendorFederalID.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorFederalID.Enabled = False
        Me.txtVendorFederalID.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorFederalID.Location = New System.Drawing.Point(254, 229)
        Me.txtVendorFederalID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorFederalID.MaxLength = 20
        Me.txtVendorFederalID.Name = "txtVendorFederalID"
        Me.txtVendorFederalID.ReadOnly = True
        Me.txtVendorFederalID.Size = New System.Drawing.Size(134, 21)
        Me.txtVendorFederalID.TabIndex = 50
        '
        'txtPhone
        '
        Me.txtPhone.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhone.Enabled = False
        Me.txtPhone.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.Location = New System.Drawing.Point(260, 68)
        Me.txtPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPhone.MaxLength = 20
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.ReadOnly = True
        Me.txtPhone.Size = New System.Drawing.Size(145, 21)
        Me.txtPhone.TabIndex = 49
        '
        'txtAddress3
        '
        Me.txtAddress3.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddress3.Enabled = False
        Me.txtAddress3.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress3.Location = New System.Drawing.Point(76, 156)
        Me.txtAddress3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddress3.MaxLength = 20
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress3.ReadOnly = True
        Me.txtAddress3.Size = New System.Drawing.Size(312, 21)
        Me.txtAddress3.TabIndex = 48
        '
        'txtAddress2
        '
        Me.txtAddress2.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddress2.Enabled = False
        Me.txtAddress2.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress2.Location = New System.Drawing.Point(76, 135)
        Me.txtAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddress2.MaxLength = 20
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.ReadOnly = True
        Me.txtAddress2.Size = New System.Drawing.Size(312, 21)
        Me.txtAddress2.TabIndex = 47
        '
        'txtAddress1
        '
        Me.txtAddress1.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddress1.Enabled = False
        Me.txtAddress1.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress1.Location = New System.Drawing.Point(76, 114)
        Me.txtAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddress1.MaxLength = 20
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.ReadOnly = True
        Me.txtAddress1.Size = New System.Drawing.Size(312, 21)
        Me.txtAddress1.TabIndex = 46
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.SystemColors.Window
        Me.txtName.Enabled = False
        Me.txtName.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(76, 93)
        Me.txtName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtName.MaxLength = 20
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(312, 21)
        Me.txtName.TabIndex = 45
        '
        'chkCorrected
        '
        Me.chkCorrected.AutoSize = True
        Me.chkCorrected.BackColor = System.Drawing.Color.Transparent
        Me.chkCorrected.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCorrected.Location = New System.Drawing.Point(340, 35)
        Me.chkCorrected.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCorrected.Name = "chkCorrected"
        Me.chkCorrected.Size = New System.Drawing.Size(15, 14)
        Me.chkCorrected.TabIndex = 23
        Me.chkCorrected.TabStop = False
        Me.chkCorrected.UseVisualStyleBackColor = False
        '
        'chkVoid
        '
        Me.chkVoid.AutoSize = True
        Me.chkVoid.BackColor = System.Drawing.Color.Transparent
        Me.chkVoid.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVoid.Location = New System.Drawing.Point(260, 35)
        Me.chkVoid.Margin = New System.Windows.Forms.Padding(4)
        Me.chkVoid.Name = "chkVoid"
        Me.chkVoid.Size = New System.Drawing.Size(15, 14)
        Me.chkVoid.TabIndex = 22
        Me.chkVoid.TabStop = False
        Me.chkVoid.UseVisualStyleBackColor = False
        '
        'txtFederalID
        '
        Me.txtFederalID.BackColor = System.Drawing.SystemColors.Window
        Me.txtFederalID.Enabled = False
        Me.txtFederalID.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFederalID.Location = New System.Drawing.Point(76, 229)
        Me.txtFederalID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFederalID.MaxLength = 20
        Me.txtFederalID.Name = "txtFederalID"
        Me.txtFederalID.ReadOnly = True
        Me.txtFederalID.Size = New System.Drawing.Size(170, 21)
        Me.txtFederalID.TabIndex = 42
        '
        'Form_1099_B
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(850, 648)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font(My.Resources.Resources.ARIALUNI, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_1099_B"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "1099-B"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtField16_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField15_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField14_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField16_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtField15_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtField14_1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents txtField1a As System.Windows.Forms.TextBox
    Friend WithEvents txtField1 As System.Windows.Forms.TextBox
    Friend WithEvents cmbBoxNumber As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtField4 As System.Windows.Forms.TextBox
    Friend WithEvents txtField11 As System.Windows.Forms.TextBox
    Friend WithEvents txtField13 As System.Windows.Forms.TextBox
    Friend WithEvents txtField10 As System.Windows.Forms.TextBox
    Friend WithEvents txtField9 As System.Windows.Forms.TextBox
    Friend WithEvents ActOk As C1.Win.C1Input.C1Button
    Friend WithEvents txtField8 As System.Windows.Forms.TextBox
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents txtField1g As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents txtField1f As System.Windows.Forms.TextBox
    Friend WithEvents txtField1e As System.Windows.Forms.TextBox
    Friend WithEvents txtField1d As System.Windows.Forms.TextBox
    Friend WithEvents txtField1c As System.Windows.Forms.TextBox
    Friend WithEvents txtField1b As System.Windows.Forms.TextBox
    Friend WithEvents txtField0 As System.Windows.Forms.TextBox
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
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
End Class
