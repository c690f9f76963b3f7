<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_1099_K_26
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
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.txtField1a = New System.Windows.Forms.TextBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.txtField5h = New System.Windows.Forms.TextBox
        Me.txtField5g = New System.Windows.Forms.TextBox
        Me.txtField5f = New System.Windows.Forms.TextBox
        Me.txtField5e = New System.Windows.Forms.TextBox
        Me.txtField5j = New System.Windows.Forms.TextBox
        Me.txtField5i = New System.Windows.Forms.TextBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.cmbBoxNumber = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtField8_2 = New System.Windows.Forms.TextBox
        Me.txtField8_1 = New System.Windows.Forms.TextBox
        Me.txtField7_2 = New System.Windows.Forms.TextBox
        Me.txtField6_2 = New System.Windows.Forms.TextBox
        Me.txtField7_1 = New System.Windows.Forms.TextBox
        Me.txtField6_1 = New System.Windows.Forms.TextBox
        Me.txtField5l = New System.Windows.Forms.TextBox
        Me.txtField5k = New System.Windows.Forms.TextBox
        Me.txtField5d = New System.Windows.Forms.TextBox
        Me.txtField5c = New System.Windows.Forms.TextBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.txtField5b = New System.Windows.Forms.TextBox
        Me.txtField4 = New System.Windows.Forms.TextBox
        Me.txtField3 = New System.Windows.Forms.TextBox
        Me.txtField2 = New System.Windows.Forms.TextBox
        Me.txtField1b = New System.Windows.Forms.TextBox
        Me.txtField5a = New System.Windows.Forms.TextBox
        Me.txtVendorID = New System.Windows.Forms.TextBox
        Me.chkCorrected = New System.Windows.Forms.CheckBox
        Me.chkVoid = New System.Windows.Forms.CheckBox
        Me.ActCancel = New C1.Win.C1Input.C1Button
        Me.ActOk = New C1.Win.C1Input.C1Button
        Me.txtField1c = New System.Windows.Forms.TextBox
        Me.txtField1d_1 = New System.Windows.Forms.TextBox
        Me.txtField1d_2 = New System.Windows.Forms.TextBox
        Me.txtVendorState = New System.Windows.Forms.TextBox
        Me.txtCompanyState = New System.Windows.Forms.TextBox
        Me.txtVendorZip = New System.Windows.Forms.TextBox
        Me.txtCompanyZip = New System.Windows.Forms.TextBox
        Me.txtVendorCity = New System.Windows.Forms.TextBox
        Me.txtVendorRoom = New System.Windows.Forms.TextBox
        Me.txtVendorStreet = New System.Windows.Forms.TextBox
        Me.txtVendorName = New System.Windows.Forms.TextBox
        Me.txtVendorTIN = New System.Windows.Forms.TextBox
        Me.txtCompanyCity = New System.Windows.Forms.TextBox
        Me.txtCompanyRoom = New System.Windows.Forms.TextBox
        Me.txtCompanyStreet = New System.Windows.Forms.TextBox
        Me.txtCompanyName = New System.Windows.Forms.TextBox
        Me.txtCompanyTIN = New System.Windows.Forms.TextBox
        Me.txtCompanyPhone = New System.Windows.Forms.TextBox
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(132302), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(222, 209)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(132346)
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 23
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(132368), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SplitContainer1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(132412)
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.Resources.f1099k_26
        Me.SplitContainer1.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SplitContainer1.Panel1.CausesValidation = False
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorState)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCompanyState)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorZip)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCompanyZip)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorCity)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorRoom)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorStreet)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorTIN)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCompanyCity)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCompanyRoom)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCompanyStreet)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCompanyName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCompanyTIN)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCompanyPhone)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1d_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1d_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1c)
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkCorrected)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkVoid)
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
        Me.TextBox3.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(132446), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(579, 115)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox3.MaxLength = 0
        Me.TextBox3.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(132490)
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(41, 21)
        Me.TextBox3.TabIndex = 98
        Me.TextBox3.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox1.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(132510), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(74, 443)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.MaxLength = 20
        Me.TextBox1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(132554)
        Me.TextBox1.Size = New System.Drawing.Size(330, 21)
        Me.TextBox1.TabIndex = 23
        '
        'txtField1a
        '
        Me.txtField1a.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1a.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(132574), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1a.Location = New System.Drawing.Point(429, 77)
        Me.txtField1a.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1a.MaxLength = 20
        Me.txtField1a.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(132618)
        Me.txtField1a.Size = New System.Drawing.Size(110, 21)
        Me.txtField1a.TabIndex = 0
        Me.txtField1a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(132642), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.Location = New System.Drawing.Point(392, 231)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox4.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(132686)
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 99
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(132708), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.Location = New System.Drawing.Point(392, 209)
        Me.CheckBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox5.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(132752)
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 100
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'txtField5h
        '
        Me.txtField5h.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5h.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(132774), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5h.Location = New System.Drawing.Point(570, 363)
        Me.txtField5h.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5h.MaxLength = 20
        Me.txtField5h.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(132818)
        Me.txtField5h.Size = New System.Drawing.Size(107, 21)
        Me.txtField5h.TabIndex = 12
        Me.txtField5h.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5g
        '
        Me.txtField5g.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5g.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(132842), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5g.Location = New System.Drawing.Point(429, 363)
        Me.txtField5g.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5g.MaxLength = 20
        Me.txtField5g.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(132886)
        Me.txtField5g.Size = New System.Drawing.Size(110, 21)
        Me.txtField5g.TabIndex = 11
        Me.txtField5g.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5f
        '
        Me.txtField5f.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5f.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(132910), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5f.Location = New System.Drawing.Point(570, 330)
        Me.txtField5f.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5f.MaxLength = 20
        Me.txtField5f.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(132954)
        Me.txtField5f.Size = New System.Drawing.Size(107, 21)
        Me.txtField5f.TabIndex = 10
        Me.txtField5f.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5e
        '
        Me.txtField5e.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5e.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(132978), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5e.Location = New System.Drawing.Point(429, 330)
        Me.txtField5e.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5e.MaxLength = 20
        Me.txtField5e.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133022)
        Me.txtField5e.Size = New System.Drawing.Size(110, 21)
        Me.txtField5e.TabIndex = 9
        Me.txtField5e.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5j
        '
        Me.txtField5j.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5j.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133046), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5j.Location = New System.Drawing.Point(570, 396)
        Me.txtField5j.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5j.MaxLength = 20
        Me.txtField5j.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133090)
        Me.txtField5j.Size = New System.Drawing.Size(107, 21)
        Me.txtField5j.TabIndex = 14
        Me.txtField5j.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5i
        '
        Me.txtField5i.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5i.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133114), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5i.Location = New System.Drawing.Point(429, 396)
        Me.txtField5i.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5i.MaxLength = 20
        Me.txtField5i.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133158)
        Me.txtField5i.Size = New System.Drawing.Size(110, 21)
        Me.txtField5i.TabIndex = 13
        Me.txtField5i.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133182), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(222, 231)
        Me.CheckBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox3.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133226)
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 21
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'cmbBoxNumber
        '
        Me.cmbBoxNumber.BackColor = System.Drawing.SystemColors.Info
        Me.cmbBoxNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBoxNumber.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133248), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBoxNumber.FormattingEnabled = True
        Me.cmbBoxNumber.Location = New System.Drawing.Point(727, 13)
        Me.cmbBoxNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbBoxNumber.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133292)
        Me.cmbBoxNumber.Size = New System.Drawing.Size(110, 23)
        Me.cmbBoxNumber.TabIndex = 24
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133320), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(606, 16)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133364)
        Me.Label12.Size = New System.Drawing.Size(96, 16)
        Me.Label12.TabIndex = 92
        Me.Label12.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133382)
        '
        'txtField8_2
        '
        Me.txtField8_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField8_2.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133408), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField8_2.Location = New System.Drawing.Point(712, 479)
        Me.txtField8_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField8_2.MaxLength = 20
        Me.txtField8_2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133452)
        Me.txtField8_2.Size = New System.Drawing.Size(86, 21)
        Me.txtField8_2.TabIndex = 22
        Me.txtField8_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField8_1
        '
        Me.txtField8_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField8_1.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133478), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField8_1.Location = New System.Drawing.Point(712, 459)
        Me.txtField8_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField8_1.MaxLength = 20
        Me.txtField8_1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133522)
        Me.txtField8_1.Size = New System.Drawing.Size(86, 21)
        Me.txtField8_1.TabIndex = 19
        Me.txtField8_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField7_2
        '
        Me.txtField7_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField7_2.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133548), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField7_2.Location = New System.Drawing.Point(570, 479)
        Me.txtField7_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField7_2.MaxLength = 20
        Me.txtField7_2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133592)
        Me.txtField7_2.Size = New System.Drawing.Size(107, 21)
        Me.txtField7_2.TabIndex = 21
        '
        'txtField6_2
        '
        Me.txtField6_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField6_2.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133618), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField6_2.Location = New System.Drawing.Point(429, 479)
        Me.txtField6_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField6_2.MaxLength = 20
        Me.txtField6_2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133662)
        Me.txtField6_2.Size = New System.Drawing.Size(110, 21)
        Me.txtField6_2.TabIndex = 20
        '
        'txtField7_1
        '
        Me.txtField7_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField7_1.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133688), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField7_1.Location = New System.Drawing.Point(570, 459)
        Me.txtField7_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField7_1.MaxLength = 20
        Me.txtField7_1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133732)
        Me.txtField7_1.Size = New System.Drawing.Size(107, 21)
        Me.txtField7_1.TabIndex = 18
        '
        'txtField6_1
        '
        Me.txtField6_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField6_1.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133758), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField6_1.Location = New System.Drawing.Point(429, 459)
        Me.txtField6_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField6_1.MaxLength = 20
        Me.txtField6_1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133802)
        Me.txtField6_1.Size = New System.Drawing.Size(110, 21)
        Me.txtField6_1.TabIndex = 17
        '
        'txtField5l
        '
        Me.txtField5l.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5l.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133828), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5l.Location = New System.Drawing.Point(570, 429)
        Me.txtField5l.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5l.MaxLength = 20
        Me.txtField5l.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133872)
        Me.txtField5l.Size = New System.Drawing.Size(107, 21)
        Me.txtField5l.TabIndex = 16
        Me.txtField5l.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5k
        '
        Me.txtField5k.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5k.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133896), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5k.Location = New System.Drawing.Point(429, 429)
        Me.txtField5k.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5k.MaxLength = 20
        Me.txtField5k.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133940)
        Me.txtField5k.Size = New System.Drawing.Size(110, 21)
        Me.txtField5k.TabIndex = 15
        Me.txtField5k.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5d
        '
        Me.txtField5d.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5d.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(133964), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5d.Location = New System.Drawing.Point(570, 297)
        Me.txtField5d.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5d.MaxLength = 20
        Me.txtField5d.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134008)
        Me.txtField5d.Size = New System.Drawing.Size(107, 21)
        Me.txtField5d.TabIndex = 8
        Me.txtField5d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5c
        '
        Me.txtField5c.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5c.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134032), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5c.Location = New System.Drawing.Point(429, 297)
        Me.txtField5c.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5c.MaxLength = 20
        Me.txtField5c.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134076)
        Me.txtField5c.Size = New System.Drawing.Size(110, 21)
        Me.txtField5c.TabIndex = 7
        Me.txtField5c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134100), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(783, 429)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134144)
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 22
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'txtField5b
        '
        Me.txtField5b.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5b.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134166), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5b.Location = New System.Drawing.Point(570, 264)
        Me.txtField5b.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5b.MaxLength = 20
        Me.txtField5b.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134210)
        Me.txtField5b.Size = New System.Drawing.Size(107, 21)
        Me.txtField5b.TabIndex = 6
        Me.txtField5b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField4
        '
        Me.txtField4.BackColor = System.Drawing.SystemColors.Info
        Me.txtField4.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134234), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField4.Location = New System.Drawing.Point(429, 227)
        Me.txtField4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField4.MaxLength = 20
        Me.txtField4.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134278)
        Me.txtField4.Size = New System.Drawing.Size(107, 21)
        Me.txtField4.TabIndex = 4
        Me.txtField4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField3
        '
        Me.txtField3.BackColor = System.Drawing.SystemColors.Info
        Me.txtField3.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134300), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField3.Location = New System.Drawing.Point(570, 192)
        Me.txtField3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField3.MaxLength = 20
        Me.txtField3.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134344)
        Me.txtField3.Size = New System.Drawing.Size(107, 21)
        Me.txtField3.TabIndex = 3
        '
        'txtField2
        '
        Me.txtField2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField2.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134366), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField2.Location = New System.Drawing.Point(429, 192)
        Me.txtField2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField2.MaxLength = 20
        Me.txtField2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134410)
        Me.txtField2.Size = New System.Drawing.Size(107, 21)
        Me.txtField2.TabIndex = 2
        '
        'txtField1b
        '
        Me.txtField1b.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1b.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134432), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1b.Location = New System.Drawing.Point(429, 122)
        Me.txtField1b.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1b.MaxLength = 20
        Me.txtField1b.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134476)
        Me.txtField1b.Size = New System.Drawing.Size(110, 21)
        Me.txtField1b.TabIndex = 1
        Me.txtField1b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5a
        '
        Me.txtField5a.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5a.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134500), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5a.Location = New System.Drawing.Point(429, 264)
        Me.txtField5a.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5a.MaxLength = 20
        Me.txtField5a.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134544)
        Me.txtField5a.Size = New System.Drawing.Size(110, 21)
        Me.txtField5a.TabIndex = 5
        Me.txtField5a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVendorID
        '
        Me.txtVendorID.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorID.Enabled = False
        Me.txtVendorID.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134568), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorID.Location = New System.Drawing.Point(74, 479)
        Me.txtVendorID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorID.MaxLength = 20
        Me.txtVendorID.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134612)
        Me.txtVendorID.ReadOnly = True
        Me.txtVendorID.Size = New System.Drawing.Size(153, 21)
        Me.txtVendorID.TabIndex = 73
        '
        'chkCorrected
        '
        Me.chkCorrected.AutoSize = True
        Me.chkCorrected.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134638), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCorrected.Location = New System.Drawing.Point(339, 34)
        Me.chkCorrected.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCorrected.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134682)
        Me.chkCorrected.Size = New System.Drawing.Size(15, 14)
        Me.chkCorrected.TabIndex = 20
        Me.chkCorrected.UseVisualStyleBackColor = True
        '
        'chkVoid
        '
        Me.chkVoid.AutoSize = True
        Me.chkVoid.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134710), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVoid.Location = New System.Drawing.Point(260, 34)
        Me.chkVoid.Margin = New System.Windows.Forms.Padding(4)
        Me.chkVoid.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134754)
        Me.chkVoid.Size = New System.Drawing.Size(15, 14)
        Me.chkVoid.TabIndex = 19
        Me.chkVoid.UseVisualStyleBackColor = True
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134772), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(727, 16)
        Me.ActCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.ActCancel.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134816)
        Me.ActCancel.Size = New System.Drawing.Size(110, 35)
        Me.ActCancel.TabIndex = 1
        Me.ActCancel.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134838)
        Me.ActCancel.UseVisualStyleBackColor = True
        '
        'ActOk
        '
        Me.ActOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ActOk.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134854), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActOk.Location = New System.Drawing.Point(609, 16)
        Me.ActOk.Margin = New System.Windows.Forms.Padding(4)
        Me.ActOk.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134898)
        Me.ActOk.Size = New System.Drawing.Size(110, 35)
        Me.ActOk.TabIndex = 0
        Me.ActOk.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134912)
        Me.ActOk.UseVisualStyleBackColor = True
        '
        'txtField1c
        '
        Me.txtField1c.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1c.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134920), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1c.Location = New System.Drawing.Point(429, 151)
        Me.txtField1c.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1c.MaxLength = 20
        Me.txtField1c.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134964)
        Me.txtField1c.Size = New System.Drawing.Size(107, 21)
        Me.txtField1c.TabIndex = 101
        Me.txtField1c.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField1d_1
        '
        Me.txtField1d_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1d_1.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(134988), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1d_1.Location = New System.Drawing.Point(570, 151)
        Me.txtField1d_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1d_1.MaxLength = 20
        Me.txtField1d_1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135032)
        Me.txtField1d_1.Size = New System.Drawing.Size(45, 21)
        Me.txtField1d_1.TabIndex = 102
        '
        'txtField1d_2
        '
        Me.txtField1d_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1d_2.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135060), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1d_2.Location = New System.Drawing.Point(623, 151)
        Me.txtField1d_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1d_2.MaxLength = 20
        Me.txtField1d_2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135104)
        Me.txtField1d_2.Size = New System.Drawing.Size(45, 21)
        Me.txtField1d_2.TabIndex = 103
        '
        'txtVendorState
        '
        Me.txtVendorState.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorState.Enabled = False
        Me.txtVendorState.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135132), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorState.Location = New System.Drawing.Point(74, 414)
        Me.txtVendorState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorState.MaxLength = 20
        Me.txtVendorState.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135176)
        Me.txtVendorState.ReadOnly = True
        Me.txtVendorState.Size = New System.Drawing.Size(66, 21)
        Me.txtVendorState.TabIndex = 124
        '
        'txtCompanyState
        '
        Me.txtCompanyState.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyState.Enabled = False
        Me.txtCompanyState.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135208), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyState.Location = New System.Drawing.Point(73, 163)
        Me.txtCompanyState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyState.MaxLength = 20
        Me.txtCompanyState.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135252)
        Me.txtCompanyState.ReadOnly = True
        Me.txtCompanyState.Size = New System.Drawing.Size(66, 21)
        Me.txtCompanyState.TabIndex = 123
        '
        'txtVendorZip
        '
        Me.txtVendorZip.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorZip.Enabled = False
        Me.txtVendorZip.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135286), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorZip.Location = New System.Drawing.Point(295, 414)
        Me.txtVendorZip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorZip.MaxLength = 20
        Me.txtVendorZip.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135330)
        Me.txtVendorZip.ReadOnly = True
        Me.txtVendorZip.Size = New System.Drawing.Size(109, 21)
        Me.txtVendorZip.TabIndex = 122
        '
        'txtCompanyZip
        '
        Me.txtCompanyZip.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyZip.Enabled = False
        Me.txtCompanyZip.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135358), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyZip.Location = New System.Drawing.Point(294, 163)
        Me.txtCompanyZip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyZip.MaxLength = 20
        Me.txtCompanyZip.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135402)
        Me.txtCompanyZip.ReadOnly = True
        Me.txtCompanyZip.Size = New System.Drawing.Size(110, 21)
        Me.txtCompanyZip.TabIndex = 121
        '
        'txtVendorCity
        '
        Me.txtVendorCity.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorCity.Enabled = False
        Me.txtVendorCity.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135432), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorCity.Location = New System.Drawing.Point(73, 374)
        Me.txtVendorCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorCity.MaxLength = 20
        Me.txtVendorCity.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135476)
        Me.txtVendorCity.ReadOnly = True
        Me.txtVendorCity.Size = New System.Drawing.Size(331, 21)
        Me.txtVendorCity.TabIndex = 120
        '
        'txtVendorRoom
        '
        Me.txtVendorRoom.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorRoom.Enabled = False
        Me.txtVendorRoom.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135506), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorRoom.Location = New System.Drawing.Point(344, 345)
        Me.txtVendorRoom.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorRoom.MaxLength = 20
        Me.txtVendorRoom.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135550)
        Me.txtVendorRoom.ReadOnly = True
        Me.txtVendorRoom.Size = New System.Drawing.Size(60, 21)
        Me.txtVendorRoom.TabIndex = 119
        '
        'txtVendorStreet
        '
        Me.txtVendorStreet.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorStreet.Enabled = False
        Me.txtVendorStreet.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135580), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorStreet.Location = New System.Drawing.Point(73, 345)
        Me.txtVendorStreet.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorStreet.MaxLength = 20
        Me.txtVendorStreet.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135624)
        Me.txtVendorStreet.ReadOnly = True
        Me.txtVendorStreet.Size = New System.Drawing.Size(237, 21)
        Me.txtVendorStreet.TabIndex = 118
        '
        'txtVendorName
        '
        Me.txtVendorName.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorName.Enabled = False
        Me.txtVendorName.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135658), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorName.Location = New System.Drawing.Point(73, 297)
        Me.txtVendorName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorName.MaxLength = 20
        Me.txtVendorName.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135702)
        Me.txtVendorName.ReadOnly = True
        Me.txtVendorName.Size = New System.Drawing.Size(331, 21)
        Me.txtVendorName.TabIndex = 117
        '
        'txtVendorTIN
        '
        Me.txtVendorTIN.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorTIN.Enabled = False
        Me.txtVendorTIN.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135732), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorTIN.Location = New System.Drawing.Point(244, 264)
        Me.txtVendorTIN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorTIN.MaxLength = 20
        Me.txtVendorTIN.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135776)
        Me.txtVendorTIN.ReadOnly = True
        Me.txtVendorTIN.Size = New System.Drawing.Size(160, 21)
        Me.txtVendorTIN.TabIndex = 116
        '
        'txtCompanyCity
        '
        Me.txtCompanyCity.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyCity.Enabled = False
        Me.txtCompanyCity.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135804), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyCity.Location = New System.Drawing.Point(74, 128)
        Me.txtCompanyCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyCity.MaxLength = 20
        Me.txtCompanyCity.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135848)
        Me.txtCompanyCity.ReadOnly = True
        Me.txtCompanyCity.Size = New System.Drawing.Size(212, 21)
        Me.txtCompanyCity.TabIndex = 115
        '
        'txtCompanyRoom
        '
        Me.txtCompanyRoom.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyRoom.Enabled = False
        Me.txtCompanyRoom.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135880), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyRoom.Location = New System.Drawing.Point(295, 99)
        Me.txtCompanyRoom.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyRoom.MaxLength = 20
        Me.txtCompanyRoom.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135924)
        Me.txtCompanyRoom.ReadOnly = True
        Me.txtCompanyRoom.Size = New System.Drawing.Size(110, 21)
        Me.txtCompanyRoom.TabIndex = 114
        '
        'txtCompanyStreet
        '
        Me.txtCompanyStreet.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyStreet.Enabled = False
        Me.txtCompanyStreet.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(135956), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyStreet.Location = New System.Drawing.Point(75, 99)
        Me.txtCompanyStreet.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyStreet.MaxLength = 20
        Me.txtCompanyStreet.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(136000)
        Me.txtCompanyStreet.ReadOnly = True
        Me.txtCompanyStreet.Size = New System.Drawing.Size(211, 21)
        Me.txtCompanyStreet.TabIndex = 113
        '
        'txtCompanyName
        '
        Me.txtCompanyName.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyName.Enabled = False
        Me.txtCompanyName.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(136036), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyName.Location = New System.Drawing.Point(74, 56)
        Me.txtCompanyName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyName.MaxLength = 20
        Me.txtCompanyName.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(136080)
        Me.txtCompanyName.ReadOnly = True
        Me.txtCompanyName.Size = New System.Drawing.Size(330, 21)
        Me.txtCompanyName.TabIndex = 112
        '
        'txtCompanyTIN
        '
        Me.txtCompanyTIN.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyTIN.Enabled = False
        Me.txtCompanyTIN.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(136112), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyTIN.Location = New System.Drawing.Point(73, 264)
        Me.txtCompanyTIN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyTIN.MaxLength = 20
        Me.txtCompanyTIN.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(136156)
        Me.txtCompanyTIN.ReadOnly = True
        Me.txtCompanyTIN.Size = New System.Drawing.Size(159, 21)
        Me.txtCompanyTIN.TabIndex = 111
        '
        'txtCompanyPhone
        '
        Me.txtCompanyPhone.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyPhone.Enabled = False
        Me.txtCompanyPhone.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(136186), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyPhone.Location = New System.Drawing.Point(295, 128)
        Me.txtCompanyPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyPhone.MaxLength = 20
        Me.txtCompanyPhone.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(136230)
        Me.txtCompanyPhone.ReadOnly = True
        Me.txtCompanyPhone.Size = New System.Drawing.Size(110, 21)
        Me.txtCompanyPhone.TabIndex = 110
        '
        'Form_1099_K_26
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(850, 648)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(136264), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(136308)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(136340)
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
    Friend WithEvents chkCorrected As System.Windows.Forms.CheckBox
    Friend WithEvents chkVoid As System.Windows.Forms.CheckBox
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActOk As C1.Win.C1Input.C1Button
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
    Friend WithEvents txtField1d_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField1d_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtField1c As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorState As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyState As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorZip As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyZip As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorCity As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorRoom As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorStreet As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorName As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorTIN As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyCity As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyRoom As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyStreet As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyTIN As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyPhone As System.Windows.Forms.TextBox
End Class
