<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_1099_K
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
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.txtField1a = New System.Windows.Forms.TextBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.txtField5h = New System.Windows.Forms.TextBox()
        Me.txtField5g = New System.Windows.Forms.TextBox()
        Me.txtField5f = New System.Windows.Forms.TextBox()
        Me.txtField5e = New System.Windows.Forms.TextBox()
        Me.txtField5j = New System.Windows.Forms.TextBox()
        Me.txtField5i = New System.Windows.Forms.TextBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.cmbBoxNumber = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtField8_2 = New System.Windows.Forms.TextBox()
        Me.txtField8_1 = New System.Windows.Forms.TextBox()
        Me.txtField7_2 = New System.Windows.Forms.TextBox()
        Me.txtField6_2 = New System.Windows.Forms.TextBox()
        Me.txtField7_1 = New System.Windows.Forms.TextBox()
        Me.txtField6_1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.txtField5l = New System.Windows.Forms.TextBox()
        Me.txtField5k = New System.Windows.Forms.TextBox()
        Me.txtField5d = New System.Windows.Forms.TextBox()
        Me.txtField5c = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.txtField5b = New System.Windows.Forms.TextBox()
        Me.txtField4 = New System.Windows.Forms.TextBox()
        Me.txtField3 = New System.Windows.Forms.TextBox()
        Me.txtField2 = New System.Windows.Forms.TextBox()
        Me.txtField1b = New System.Windows.Forms.TextBox()
        Me.txtField5a = New System.Windows.Forms.TextBox()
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
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(222, 209)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 23
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.Resources.f1099k_20
        Me.SplitContainer1.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SplitContainer1.Panel1.CausesValidation = False
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1a)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField5h)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField5g)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField5f)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField5e)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField5j)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField5i)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmbBoxNumber)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label12)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField8_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField8_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField7_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField6_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField7_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField6_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField5l)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField5k)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField5d)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField5c)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField5b)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1b)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField5a)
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
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.Enabled = False
        Me.TextBox3.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(599, 142)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox3.MaxLength = 0
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(41, 21)
        Me.TextBox3.TabIndex = 98
        Me.TextBox3.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox1.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(83, 408)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.MaxLength = 20
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(321, 21)
        Me.TextBox1.TabIndex = 23
        '
        'txtField1a
        '
        Me.txtField1a.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1a.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1a.Location = New System.Drawing.Point(429, 142)
        Me.txtField1a.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1a.MaxLength = 20
        Me.txtField1a.Name = "txtField1a"
        Me.txtField1a.Size = New System.Drawing.Size(110, 21)
        Me.txtField1a.TabIndex = 0
        Me.txtField1a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.Location = New System.Drawing.Point(392, 231)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 99
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.Location = New System.Drawing.Point(392, 209)
        Me.CheckBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 100
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'txtField5h
        '
        Me.txtField5h.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5h.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5h.Location = New System.Drawing.Point(570, 363)
        Me.txtField5h.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5h.MaxLength = 20
        Me.txtField5h.Name = "txtField5h"
        Me.txtField5h.Size = New System.Drawing.Size(107, 21)
        Me.txtField5h.TabIndex = 12
        Me.txtField5h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5g
        '
        Me.txtField5g.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5g.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5g.Location = New System.Drawing.Point(429, 363)
        Me.txtField5g.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5g.MaxLength = 20
        Me.txtField5g.Name = "txtField5g"
        Me.txtField5g.Size = New System.Drawing.Size(110, 21)
        Me.txtField5g.TabIndex = 11
        Me.txtField5g.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5f
        '
        Me.txtField5f.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5f.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5f.Location = New System.Drawing.Point(570, 330)
        Me.txtField5f.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5f.MaxLength = 20
        Me.txtField5f.Name = "txtField5f"
        Me.txtField5f.Size = New System.Drawing.Size(107, 21)
        Me.txtField5f.TabIndex = 10
        Me.txtField5f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5e
        '
        Me.txtField5e.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5e.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5e.Location = New System.Drawing.Point(429, 330)
        Me.txtField5e.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5e.MaxLength = 20
        Me.txtField5e.Name = "txtField5e"
        Me.txtField5e.Size = New System.Drawing.Size(110, 21)
        Me.txtField5e.TabIndex = 9
        Me.txtField5e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5j
        '
        Me.txtField5j.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5j.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5j.Location = New System.Drawing.Point(570, 396)
        Me.txtField5j.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5j.MaxLength = 20
        Me.txtField5j.Name = "txtField5j"
        Me.txtField5j.Size = New System.Drawing.Size(107, 21)
        Me.txtField5j.TabIndex = 14
        Me.txtField5j.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5i
        '
        Me.txtField5i.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5i.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5i.Location = New System.Drawing.Point(429, 396)
        Me.txtField5i.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5i.MaxLength = 20
        Me.txtField5i.Name = "txtField5i"
        Me.txtField5i.Size = New System.Drawing.Size(110, 21)
        Me.txtField5i.TabIndex = 13
        Me.txtField5i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(222, 231)
        Me.CheckBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 21
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'cmbBoxNumber
        '
        Me.cmbBoxNumber.BackColor = System.Drawing.SystemColors.Info
        Me.cmbBoxNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBoxNumber.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBoxNumber.FormattingEnabled = True
        Me.cmbBoxNumber.Location = New System.Drawing.Point(727, 13)
        Me.cmbBoxNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbBoxNumber.Name = "cmbBoxNumber"
        Me.cmbBoxNumber.Size = New System.Drawing.Size(110, 23)
        Me.cmbBoxNumber.TabIndex = 24
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("BankGothic Md BT", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(606, 16)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 16)
        Me.Label12.TabIndex = 92
        Me.Label12.Text = "Box Number:"
        '
        'txtField8_2
        '
        Me.txtField8_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField8_2.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField8_2.Location = New System.Drawing.Point(712, 479)
        Me.txtField8_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField8_2.MaxLength = 20
        Me.txtField8_2.Name = "txtField8_2"
        Me.txtField8_2.Size = New System.Drawing.Size(86, 21)
        Me.txtField8_2.TabIndex = 22
        Me.txtField8_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField8_1
        '
        Me.txtField8_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField8_1.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField8_1.Location = New System.Drawing.Point(712, 459)
        Me.txtField8_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField8_1.MaxLength = 20
        Me.txtField8_1.Name = "txtField8_1"
        Me.txtField8_1.Size = New System.Drawing.Size(86, 21)
        Me.txtField8_1.TabIndex = 19
        Me.txtField8_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField7_2
        '
        Me.txtField7_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField7_2.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField7_2.Location = New System.Drawing.Point(570, 479)
        Me.txtField7_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField7_2.MaxLength = 20
        Me.txtField7_2.Name = "txtField7_2"
        Me.txtField7_2.Size = New System.Drawing.Size(107, 21)
        Me.txtField7_2.TabIndex = 21
        '
        'txtField6_2
        '
        Me.txtField6_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField6_2.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField6_2.Location = New System.Drawing.Point(429, 479)
        Me.txtField6_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField6_2.MaxLength = 20
        Me.txtField6_2.Name = "txtField6_2"
        Me.txtField6_2.Size = New System.Drawing.Size(110, 21)
        Me.txtField6_2.TabIndex = 20
        '
        'txtField7_1
        '
        Me.txtField7_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField7_1.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField7_1.Location = New System.Drawing.Point(570, 459)
        Me.txtField7_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField7_1.MaxLength = 20
        Me.txtField7_1.Name = "txtField7_1"
        Me.txtField7_1.Size = New System.Drawing.Size(107, 21)
        Me.txtField7_1.TabIndex = 18
        '
        'txtField6_1
        '
        Me.txtField6_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField6_1.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField6_1.Location = New System.Drawing.Point(429, 459)
        Me.txtField6_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField6_1.MaxLength = 20
        Me.txtField6_1.Name = "txtField6_1"
        Me.txtField6_1.Size = New System.Drawing.Size(110, 21)
        Me.txtField6_1.TabIndex = 17
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox2.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(83, 429)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.MaxLength = 20
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(321, 21)
        Me.TextBox2.TabIndex = 24
        '
        'txtField5l
        '
        Me.txtField5l.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5l.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5l.Location = New System.Drawing.Point(570, 429)
        Me.txtField5l.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5l.MaxLength = 20
        Me.txtField5l.Name = "txtField5l"
        Me.txtField5l.Size = New System.Drawing.Size(107, 21)
        Me.txtField5l.TabIndex = 16
        Me.txtField5l.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5k
        '
        Me.txtField5k.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5k.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5k.Location = New System.Drawing.Point(429, 429)
        Me.txtField5k.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5k.MaxLength = 20
        Me.txtField5k.Name = "txtField5k"
        Me.txtField5k.Size = New System.Drawing.Size(110, 21)
        Me.txtField5k.TabIndex = 15
        Me.txtField5k.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5d
        '
        Me.txtField5d.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5d.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5d.Location = New System.Drawing.Point(570, 297)
        Me.txtField5d.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5d.MaxLength = 20
        Me.txtField5d.Name = "txtField5d"
        Me.txtField5d.Size = New System.Drawing.Size(107, 21)
        Me.txtField5d.TabIndex = 8
        Me.txtField5d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5c
        '
        Me.txtField5c.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5c.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5c.Location = New System.Drawing.Point(429, 297)
        Me.txtField5c.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5c.MaxLength = 20
        Me.txtField5c.Name = "txtField5c"
        Me.txtField5c.Size = New System.Drawing.Size(110, 21)
        Me.txtField5c.TabIndex = 7
        Me.txtField5c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(374, 472)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 22
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'txtField5b
        '
        Me.txtField5b.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5b.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5b.Location = New System.Drawing.Point(570, 264)
        Me.txtField5b.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5b.MaxLength = 20
        Me.txtField5b.Name = "txtField5b"
        Me.txtField5b.Size = New System.Drawing.Size(107, 21)
        Me.txtField5b.TabIndex = 6
        Me.txtField5b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField4
        '
        Me.txtField4.BackColor = System.Drawing.SystemColors.Info
        Me.txtField4.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField4.Location = New System.Drawing.Point(570, 231)
        Me.txtField4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField4.MaxLength = 20
        Me.txtField4.Name = "txtField4"
        Me.txtField4.Size = New System.Drawing.Size(107, 21)
        Me.txtField4.TabIndex = 4
        Me.txtField4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField3
        '
        Me.txtField3.BackColor = System.Drawing.SystemColors.Info
        Me.txtField3.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField3.Location = New System.Drawing.Point(429, 231)
        Me.txtField3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField3.MaxLength = 20
        Me.txtField3.Name = "txtField3"
        Me.txtField3.Size = New System.Drawing.Size(110, 21)
        Me.txtField3.TabIndex = 3
        '
        'txtField2
        '
        Me.txtField2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField2.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField2.Location = New System.Drawing.Point(570, 187)
        Me.txtField2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField2.MaxLength = 20
        Me.txtField2.Name = "txtField2"
        Me.txtField2.Size = New System.Drawing.Size(107, 21)
        Me.txtField2.TabIndex = 2
        '
        'txtField1b
        '
        Me.txtField1b.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1b.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1b.Location = New System.Drawing.Point(429, 187)
        Me.txtField1b.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1b.MaxLength = 20
        Me.txtField1b.Name = "txtField1b"
        Me.txtField1b.Size = New System.Drawing.Size(110, 21)
        Me.txtField1b.TabIndex = 1
        Me.txtField1b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5a
        '
        Me.txtField5a.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5a.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5a.Location = New System.Drawing.Point(429, 264)
        Me.txtField5a.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5a.MaxLength = 20
        Me.txtField5a.Name = "txtField5a"
        Me.txtField5a.Size = New System.Drawing.Size(110, 21)
        Me.txtField5a.TabIndex = 5
        Me.txtField5a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVendorID
        '
        Me.txtVendorID.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorID.Enabled = False
        Me.txtVendorID.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorID.Location = New System.Drawing.Point(83, 472)
        Me.txtVendorID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorID.MaxLength = 20
        Me.txtVendorID.Name = "txtVendorID"
        Me.txtVendorID.ReadOnly = True
        Me.txtVendorID.Size = New System.Drawing.Size(144, 21)
        Me.txtVendorID.TabIndex = 73
        '
        'txtVendorAddress3
        '
        Me.txtVendorAddress3.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorAddress3.Enabled = False
        Me.txtVendorAddress3.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorAddress3.Location = New System.Drawing.Point(83, 379)
        Me.txtVendorAddress3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAddress3.MaxLength = 20
        Me.txtVendorAddress3.Name = "txtVendorAddress3"
        Me.txtVendorAddress3.ReadOnly = True
        Me.txtVendorAddress3.Size = New System.Drawing.Size(321, 21)
        Me.txtVendorAddress3.TabIndex = 72
        '
        'txtVendorAddress2
        '
        Me.txtVendorAddress2.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorAddress2.Enabled = False
        Me.txtVendorAddress2.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorAddress2.Location = New System.Drawing.Point(83, 335)
        Me.txtVendorAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAddress2.MaxLength = 20
        Me.txtVendorAddress2.Name = "txtVendorAddress2"
        Me.txtVendorAddress2.ReadOnly = True
        Me.txtVendorAddress2.Size = New System.Drawing.Size(321, 21)
        Me.txtVendorAddress2.TabIndex = 71
        '
        'txtVendorAddress1
        '
        Me.txtVendorAddress1.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorAddress1.Enabled = False
        Me.txtVendorAddress1.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorAddress1.Location = New System.Drawing.Point(83, 314)
        Me.txtVendorAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAddress1.MaxLength = 20
        Me.txtVendorAddress1.Name = "txtVendorAddress1"
        Me.txtVendorAddress1.ReadOnly = True
        Me.txtVendorAddress1.Size = New System.Drawing.Size(321, 21)
        Me.txtVendorAddress1.TabIndex = 70
        '
        'txtVendorName
        '
        Me.txtVendorName.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorName.Enabled = False
        Me.txtVendorName.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorName.Location = New System.Drawing.Point(83, 271)
        Me.txtVendorName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorName.MaxLength = 20
        Me.txtVendorName.Name = "txtVendorName"
        Me.txtVendorName.ReadOnly = True
        Me.txtVendorName.Size = New System.Drawing.Size(321, 21)
        Me.txtVendorName.TabIndex = 69
        '
        'txtVendorFederalID
        '
        Me.txtVendorFederalID.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorFederalID.Enabled = False
        Me.txtVendorFederalID.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorFederalID.Location = New System.Drawing.Point(415, 96)
        Me.txtVendorFederalID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorFederalID.MaxLength = 20
        Me.txtVendorFederalID.Name = "txtVendorFederalID"
        Me.txtVendorFederalID.ReadOnly = True
        Me.txtVendorFederalID.Size = New System.Drawing.Size(134, 21)
        Me.txtVendorFederalID.TabIndex = 68
        '
        'txtPhone
        '
        Me.txtPhone.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhone.Enabled = False
        Me.txtPhone.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.Location = New System.Drawing.Point(260, 69)
        Me.txtPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPhone.MaxLength = 20
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.ReadOnly = True
        Me.txtPhone.Size = New System.Drawing.Size(147, 21)
        Me.txtPhone.TabIndex = 67
        '
        'txtAddress3
        '
        Me.txtAddress3.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddress3.Enabled = False
        Me.txtAddress3.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress3.Location = New System.Drawing.Point(86, 161)
        Me.txtAddress3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddress3.MaxLength = 20
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress3.ReadOnly = True
        Me.txtAddress3.Size = New System.Drawing.Size(321, 21)
        Me.txtAddress3.TabIndex = 66
        '
        'txtAddress2
        '
        Me.txtAddress2.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddress2.Enabled = False
        Me.txtAddress2.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress2.Location = New System.Drawing.Point(86, 138)
        Me.txtAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddress2.MaxLength = 20
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.ReadOnly = True
        Me.txtAddress2.Size = New System.Drawing.Size(321, 21)
        Me.txtAddress2.TabIndex = 65
        '
        'txtAddress1
        '
        Me.txtAddress1.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddress1.Enabled = False
        Me.txtAddress1.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress1.Location = New System.Drawing.Point(86, 115)
        Me.txtAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddress1.MaxLength = 20
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.ReadOnly = True
        Me.txtAddress1.Size = New System.Drawing.Size(321, 21)
        Me.txtAddress1.TabIndex = 64
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.SystemColors.Window
        Me.txtName.Enabled = False
        Me.txtName.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(86, 92)
        Me.txtName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtName.MaxLength = 20
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(321, 21)
        Me.txtName.TabIndex = 63
        '
        'chkCorrected
        '
        Me.chkCorrected.AutoSize = True
        Me.chkCorrected.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCorrected.Location = New System.Drawing.Point(339, 34)
        Me.chkCorrected.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCorrected.Name = "chkCorrected"
        Me.chkCorrected.Size = New System.Drawing.Size(15, 14)
        Me.chkCorrected.TabIndex = 20
        Me.chkCorrected.UseVisualStyleBackColor = True
        '
        'chkVoid
        '
        Me.chkVoid.AutoSize = True
        Me.chkVoid.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVoid.Location = New System.Drawing.Point(260, 34)
        Me.chkVoid.Margin = New System.Windows.Forms.Padding(4)
        Me.chkVoid.Name = "chkVoid"
        Me.chkVoid.Size = New System.Drawing.Size(15, 14)
        Me.chkVoid.TabIndex = 19
        Me.chkVoid.UseVisualStyleBackColor = True
        '
        'txtFederalID
        '
        Me.txtFederalID.BackColor = System.Drawing.SystemColors.Window
        Me.txtFederalID.Enabled = False
        Me.txtFederalID.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFederalID.Location = New System.Drawing.Point(415, 63)
        Me.txtFederalID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFederalID.MaxLength = 20
        Me.txtFederalID.Name = "txtFederalID"
        Me.txtFederalID.ReadOnly = True
        Me.txtFederalID.Size = New System.Drawing.Size(134, 21)
        Me.txtFederalID.TabIndex = 62
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(727, 16)
        Me.ActCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.ActCancel.Name = "ActCancel"
        Me.ActCancel.Size = New System.Drawing.Size(110, 35)
        Me.ActCancel.TabIndex = 1
        Me.ActCancel.Text = "&Cancel"
        Me.ActCancel.UseVisualStyleBackColor = True
        '
        'ActOk
        '
        Me.ActOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ActOk.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActOk.Location = New System.Drawing.Point(609, 16)
        Me.ActOk.Margin = New System.Windows.Forms.Padding(4)
        Me.ActOk.Name = "ActOk"
        Me.ActOk.Size = New System.Drawing.Size(110, 35)
        Me.ActOk.TabIndex = 0
        Me.ActOk.Text = "&OK"
        Me.ActOk.UseVisualStyleBackColor = True
        '
        'Form_1099_K
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(850, 648)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("BankGothic Md BT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_1099_K"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "1099 -K Direct Entry"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtField5b As System.Windows.Forms.TextBox
    Friend WithEvents txtField4 As System.Windows.Forms.TextBox
    Friend WithEvents txtField3 As System.Windows.Forms.TextBox
    Friend WithEvents txtField2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField1b As System.Windows.Forms.TextBox
    Friend WithEvents txtField5a As System.Windows.Forms.TextBox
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
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActOk As C1.Win.C1Input.C1Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField5l As System.Windows.Forms.TextBox
    Friend WithEvents txtField5k As System.Windows.Forms.TextBox
    Friend WithEvents txtField5d As System.Windows.Forms.TextBox
    Friend WithEvents txtField5c As System.Windows.Forms.TextBox
    Friend WithEvents txtField8_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField8_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtField7_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField6_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField7_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtField6_1 As System.Windows.Forms.TextBox
    Friend WithEvents cmbBoxNumber As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents txtField5h As System.Windows.Forms.TextBox
    Friend WithEvents txtField5g As System.Windows.Forms.TextBox
    Friend WithEvents txtField5f As System.Windows.Forms.TextBox
    Friend WithEvents txtField5e As System.Windows.Forms.TextBox
    Friend WithEvents txtField5j As System.Windows.Forms.TextBox
    Friend WithEvents txtField5i As System.Windows.Forms.TextBox
    Friend WithEvents txtField1a As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
End Class
