<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_1098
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
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.txtField14 = New System.Windows.Forms.TextBox()
        Me.txtField13 = New System.Windows.Forms.TextBox()
        Me.cmbBoxNumber = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtField12 = New System.Windows.Forms.TextBox()
        Me.txtField11 = New System.Windows.Forms.TextBox()
        Me.txtField10 = New System.Windows.Forms.TextBox()
        Me.txtField9 = New System.Windows.Forms.TextBox()
        Me.txtField8 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.txtField6 = New System.Windows.Forms.TextBox()
        Me.txtField4 = New System.Windows.Forms.TextBox()
        Me.txtField3 = New System.Windows.Forms.TextBox()
        Me.txtField2 = New System.Windows.Forms.TextBox()
        Me.txtField1 = New System.Windows.Forms.TextBox()
        Me.txtField5 = New System.Windows.Forms.TextBox()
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
        Me.SplitContainer1.Font = New System.Drawing.Font(My.Resources.Resources.String18624, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SplitContainer1.Name = My.Resources.Resources.String18685
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel1.BackgroundImage = My.Resources.Resources.f1098_21
        Me.SplitContainer1.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SplitContainer1.Panel1.CausesValidation = False
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField14)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField13)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmbBoxNumber)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label12)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField12)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField11)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField10)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField9)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField8)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField5)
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
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font(My.Resources.Resources.String18158, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(582, 129)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.MaxLength = 0
        Me.TextBox1.Name = My.Resources.Resources.String18202
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(47, 21)
        Me.TextBox1.TabIndex = 95
        Me.TextBox1.Visible = False
        '
        'txtField14
        '
        Me.txtField14.BackColor = System.Drawing.SystemColors.Info
        Me.txtField14.Font = New System.Drawing.Font(My.Resources.Resources.String18632, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField14.Location = New System.Drawing.Point(245, 420)
        Me.txtField14.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField14.MaxLength = 20
        Me.txtField14.Name = My.Resources.Resources.String18652
        Me.txtField14.Size = New System.Drawing.Size(159, 21)
        Me.txtField14.TabIndex = 94
        '
        'txtField13
        '
        Me.txtField13.BackColor = System.Drawing.SystemColors.Info
        Me.txtField13.Font = New System.Drawing.Font(My.Resources.Resources.String18608, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField13.Location = New System.Drawing.Point(83, 420)
        Me.txtField13.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField13.MaxLength = 20
        Me.txtField13.Name = My.Resources.Resources.String18627
        Me.txtField13.Size = New System.Drawing.Size(144, 21)
        Me.txtField13.TabIndex = 93
        '
        'cmbBoxNumber
        '
        Me.cmbBoxNumber.BackColor = System.Drawing.SystemColors.Info
        Me.cmbBoxNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBoxNumber.Font = New System.Drawing.Font(My.Resources.Resources.String18628, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBoxNumber.FormattingEnabled = True
        Me.cmbBoxNumber.Location = New System.Drawing.Point(727, 13)
        Me.cmbBoxNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbBoxNumber.Name = My.Resources.Resources.String18670
        Me.cmbBoxNumber.Size = New System.Drawing.Size(110, 23)
        Me.cmbBoxNumber.TabIndex = 24
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font(My.Resources.Resources.String18694, 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(606, 16)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = My.Resources.Resources.String18724
        Me.Label12.Size = New System.Drawing.Size(96, 16)
        Me.Label12.TabIndex = 92
        Me.Label12.Text = My.Resources.Resources.String18738
        '
        'txtField12
        '
        Me.txtField12.BackColor = System.Drawing.SystemColors.Info
        Me.txtField12.Font = New System.Drawing.Font(My.Resources.Resources.String18634, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField12.Location = New System.Drawing.Point(429, 464)
        Me.txtField12.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField12.MaxLength = 20
        Me.txtField12.Name = My.Resources.Resources.String18642
        Me.txtField12.Size = New System.Drawing.Size(248, 21)
        Me.txtField12.TabIndex = 10
        '
        'txtField11
        '
        Me.txtField11.BackColor = System.Drawing.SystemColors.Info
        Me.txtField11.Font = New System.Drawing.Font(My.Resources.Resources.String18620, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField11.Location = New System.Drawing.Point(429, 443)
        Me.txtField11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField11.MaxLength = 20
        Me.txtField11.Name = My.Resources.Resources.String18634
        Me.txtField11.Size = New System.Drawing.Size(248, 21)
        Me.txtField11.TabIndex = 9
        '
        'txtField10
        '
        Me.txtField10.BackColor = System.Drawing.SystemColors.Info
        Me.txtField10.Font = New System.Drawing.Font(My.Resources.Resources.String18610, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField10.Location = New System.Drawing.Point(429, 422)
        Me.txtField10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField10.MaxLength = 20
        Me.txtField10.Name = My.Resources.Resources.String18626
        Me.txtField10.Size = New System.Drawing.Size(248, 21)
        Me.txtField10.TabIndex = 8
        '
        'txtField9
        '
        Me.txtField9.BackColor = System.Drawing.SystemColors.Info
        Me.txtField9.Font = New System.Drawing.Font(My.Resources.Resources.String18602, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField9.Location = New System.Drawing.Point(429, 401)
        Me.txtField9.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField9.MaxLength = 20
        Me.txtField9.Name = My.Resources.Resources.String18618
        Me.txtField9.Size = New System.Drawing.Size(248, 21)
        Me.txtField9.TabIndex = 7
        '
        'txtField8
        '
        Me.txtField8.BackColor = System.Drawing.SystemColors.Info
        Me.txtField8.Font = New System.Drawing.Font(My.Resources.Resources.String18580, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField8.Location = New System.Drawing.Point(429, 380)
        Me.txtField8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField8.MaxLength = 20
        Me.txtField8.Name = My.Resources.Resources.String18594
        Me.txtField8.Size = New System.Drawing.Size(248, 21)
        Me.txtField8.TabIndex = 6
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font(My.Resources.Resources.String18558, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(428, 302)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = My.Resources.Resources.String18580
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 22
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'txtField6
        '
        Me.txtField6.BackColor = System.Drawing.SystemColors.Info
        Me.txtField6.Font = New System.Drawing.Font(My.Resources.Resources.String18624, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField6.Location = New System.Drawing.Point(432, 280)
        Me.txtField6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField6.MaxLength = 20
        Me.txtField6.Name = My.Resources.Resources.String18660
        Me.txtField6.Size = New System.Drawing.Size(107, 21)
        Me.txtField6.TabIndex = 5
        Me.txtField6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField4
        '
        Me.txtField4.BackColor = System.Drawing.SystemColors.Info
        Me.txtField4.Font = New System.Drawing.Font(My.Resources.Resources.String18632, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField4.Location = New System.Drawing.Point(432, 245)
        Me.txtField4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField4.MaxLength = 20
        Me.txtField4.Name = My.Resources.Resources.String18674
        Me.txtField4.Size = New System.Drawing.Size(107, 21)
        Me.txtField4.TabIndex = 3
        Me.txtField4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField3
        '
        Me.txtField3.BackColor = System.Drawing.SystemColors.Info
        Me.txtField3.Font = New System.Drawing.Font(My.Resources.Resources.String18636, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField3.Location = New System.Drawing.Point(570, 203)
        Me.txtField3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField3.MaxLength = 20
        Me.txtField3.Name = My.Resources.Resources.String18672
        Me.txtField3.Size = New System.Drawing.Size(110, 21)
        Me.txtField3.TabIndex = 2
        '
        'txtField2
        '
        Me.txtField2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField2.Font = New System.Drawing.Font(My.Resources.Resources.String18590, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField2.Location = New System.Drawing.Point(432, 203)
        Me.txtField2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField2.MaxLength = 20
        Me.txtField2.Name = My.Resources.Resources.String18650
        Me.txtField2.Size = New System.Drawing.Size(110, 21)
        Me.txtField2.TabIndex = 1
        Me.txtField2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField1
        '
        Me.txtField1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1.Font = New System.Drawing.Font(My.Resources.Resources.String18572, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1.Location = New System.Drawing.Point(429, 161)
        Me.txtField1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1.MaxLength = 20
        Me.txtField1.Name = My.Resources.Resources.String18612
        Me.txtField1.Size = New System.Drawing.Size(110, 21)
        Me.txtField1.TabIndex = 0
        Me.txtField1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5
        '
        Me.txtField5.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5.Font = New System.Drawing.Font(My.Resources.Resources.String18578, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5.Location = New System.Drawing.Point(570, 245)
        Me.txtField5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5.MaxLength = 20
        Me.txtField5.Name = My.Resources.Resources.String18622
        Me.txtField5.Size = New System.Drawing.Size(110, 21)
        Me.txtField5.TabIndex = 4
        Me.txtField5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVendorID
        '
        Me.txtVendorID.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorID.Enabled = False
        Me.txtVendorID.Font = New System.Drawing.Font(My.Resources.Resources.String18604, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorID.Location = New System.Drawing.Point(83, 467)
        Me.txtVendorID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorID.MaxLength = 20
        Me.txtVendorID.Name = My.Resources.Resources.String18648
        Me.txtVendorID.ReadOnly = True
        Me.txtVendorID.Size = New System.Drawing.Size(144, 21)
        Me.txtVendorID.TabIndex = 73
        '
        'txtVendorAddress3
        '
        Me.txtVendorAddress3.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorAddress3.Enabled = False
        Me.txtVendorAddress3.Font = New System.Drawing.Font(My.Resources.Resources.String18522, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorAddress3.Location = New System.Drawing.Point(83, 371)
        Me.txtVendorAddress3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAddress3.MaxLength = 20
        Me.txtVendorAddress3.Name = My.Resources.Resources.String18566
        Me.txtVendorAddress3.ReadOnly = True
        Me.txtVendorAddress3.Size = New System.Drawing.Size(321, 21)
        Me.txtVendorAddress3.TabIndex = 72
        '
        'txtVendorAddress2
        '
        Me.txtVendorAddress2.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorAddress2.Enabled = False
        Me.txtVendorAddress2.Font = New System.Drawing.Font(My.Resources.Resources.String18540, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorAddress2.Location = New System.Drawing.Point(83, 331)
        Me.txtVendorAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAddress2.MaxLength = 20
        Me.txtVendorAddress2.Name = My.Resources.Resources.String18584
        Me.txtVendorAddress2.ReadOnly = True
        Me.txtVendorAddress2.Size = New System.Drawing.Size(321, 21)
        Me.txtVendorAddress2.TabIndex = 71
        '
        'txtVendorAddress1
        '
        Me.txtVendorAddress1.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorAddress1.Enabled = False
        Me.txtVendorAddress1.Font = New System.Drawing.Font(My.Resources.Resources.String18502, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorAddress1.Location = New System.Drawing.Point(83, 310)
        Me.txtVendorAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorAddress1.MaxLength = 20
        Me.txtVendorAddress1.Name = My.Resources.Resources.String18546
        Me.txtVendorAddress1.ReadOnly = True
        Me.txtVendorAddress1.Size = New System.Drawing.Size(321, 21)
        Me.txtVendorAddress1.TabIndex = 70
        '
        'txtVendorName
        '
        Me.txtVendorName.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorName.Enabled = False
        Me.txtVendorName.Font = New System.Drawing.Font(My.Resources.Resources.String18480, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorName.Location = New System.Drawing.Point(83, 271)
        Me.txtVendorName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorName.MaxLength = 20
        Me.txtVendorName.Name = My.Resources.Resources.String18508
        Me.txtVendorName.ReadOnly = True
        Me.txtVendorName.Size = New System.Drawing.Size(321, 21)
        Me.txtVendorName.TabIndex = 69
        '
        'txtVendorFederalID
        '
        Me.txtVendorFederalID.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorFederalID.Enabled = False
        Me.txtVendorFederalID.Font = New System.Drawing.Font(My.Resources.Resources.String18466, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorFederalID.Location = New System.Drawing.Point(250, 231)
        Me.txtVendorFederalID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorFederalID.MaxLength = 20
        Me.txtVendorFederalID.Name = My.Resources.Resources.String18468
        Me.txtVendorFederalID.ReadOnly = True
        Me.txtVendorFederalID.Size = New System.Drawing.Size(157, 21)
        Me.txtVendorFederalID.TabIndex = 68
        '
        'txtPhone
        '
        Me.txtPhone.BackColor = System.Drawing.SystemColors.Window
        Me.txtPhone.Enabled = False
        Me.txtPhone.Font = New System.Drawing.Font(My.Resources.Resources.String18532, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.Location = New System.Drawing.Point(260, 69)
        Me.txtPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPhone.MaxLength = 20
        Me.txtPhone.Name = My.Resources.Resources.String18482
        Me.txtPhone.ReadOnly = True
        Me.txtPhone.Size = New System.Drawing.Size(147, 21)
        Me.txtPhone.TabIndex = 67
        '
        'txtAddress3
        '
        Me.txtAddress3.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddress3.Enabled = False
        Me.txtAddress3.Font = New System.Drawing.Font(My.Resources.Resources.String18448, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress3.Location = New System.Drawing.Point(86, 161)
        Me.txtAddress3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddress3.MaxLength = 20
        Me.txtAddress3.Name = My.Resources.Resources.String18480
        Me.txtAddress3.ReadOnly = True
        Me.txtAddress3.Size = New System.Drawing.Size(321, 21)
        Me.txtAddress3.TabIndex = 66
        '
        'txtAddress2
        '
        Me.txtAddress2.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddress2.Enabled = False
        Me.txtAddress2.Font = New System.Drawing.Font(My.Resources.Resources.String18460, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress2.Location = New System.Drawing.Point(86, 138)
        Me.txtAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddress2.MaxLength = 20
        Me.txtAddress2.Name = My.Resources.Resources.String18496
        Me.txtAddress2.ReadOnly = True
        Me.txtAddress2.Size = New System.Drawing.Size(321, 21)
        Me.txtAddress2.TabIndex = 65
        '
        'txtAddress1
        '
        Me.txtAddress1.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddress1.Enabled = False
        Me.txtAddress1.Font = New System.Drawing.Font(My.Resources.Resources.String18426, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress1.Location = New System.Drawing.Point(86, 115)
        Me.txtAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAddress1.MaxLength = 20
        Me.txtAddress1.Name = My.Resources.Resources.String18470
        Me.txtAddress1.ReadOnly = True
        Me.txtAddress1.Size = New System.Drawing.Size(321, 21)
        Me.txtAddress1.TabIndex = 64
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.SystemColors.Window
        Me.txtName.Enabled = False
        Me.txtName.Font = New System.Drawing.Font(My.Resources.Resources.String18412, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(86, 92)
        Me.txtName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtName.MaxLength = 20
        Me.txtName.Name = My.Resources.Resources.String18452
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(321, 21)
        Me.txtName.TabIndex = 63
        '
        'chkCorrected
        '
        Me.chkCorrected.AutoSize = True
        Me.chkCorrected.Font = New System.Drawing.Font(My.Resources.Resources.String18426, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCorrected.Location = New System.Drawing.Point(339, 34)
        Me.chkCorrected.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCorrected.Name = My.Resources.Resources.String18474
        Me.chkCorrected.Size = New System.Drawing.Size(15, 14)
        Me.chkCorrected.TabIndex = 20
        Me.chkCorrected.UseVisualStyleBackColor = True
        '
        'chkVoid
        '
        Me.chkVoid.AutoSize = True
        Me.chkVoid.Font = New System.Drawing.Font(My.Resources.Resources.String18426, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVoid.Location = New System.Drawing.Point(260, 34)
        Me.chkVoid.Margin = New System.Windows.Forms.Padding(4)
        Me.chkVoid.Name = My.Resources.Resources.String18482
        Me.chkVoid.Size = New System.Drawing.Size(15, 14)
        Me.chkVoid.TabIndex = 19
        Me.chkVoid.UseVisualStyleBackColor = True
        '
        'txtFederalID
        '
        Me.txtFederalID.BackColor = System.Drawing.SystemColors.Window
        Me.txtFederalID.Enabled = False
        Me.txtFederalID.Font = New System.Drawing.Font(My.Resources.Resources.String18500, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFederalID.Location = New System.Drawing.Point(86, 231)
        Me.txtFederalID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFederalID.MaxLength = 20
        Me.txtFederalID.Name = My.Resources.Resources.String18544
        Me.txtFederalID.ReadOnly = True
        Me.txtFederalID.Size = New System.Drawing.Size(144, 21)
        Me.txtFederalID.TabIndex = 62
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font(My.Resources.Resources.String18572, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(727, 16)
        Me.ActCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.ActCancel.Name = My.Resources.Resources.String18616
        Me.ActCancel.Size = New System.Drawing.Size(110, 35)
        Me.ActCancel.TabIndex = 1
        Me.ActCancel.Text = My.Resources.Resources.String18638
        Me.ActCancel.UseVisualStyleBackColor = True
        '
        'ActOk
        '
        Me.ActOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ActOk.Font = New System.Drawing.Font(My.Resources.Resources.String18588, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActOk.Location = New System.Drawing.Point(609, 16)
        Me.ActOk.Margin = New System.Windows.Forms.Padding(4)
        Me.ActOk.Name = My.Resources.Resources.String18632
        Me.ActOk.Size = New System.Drawing.Size(110, 35)
        Me.ActOk.TabIndex = 0
        Me.ActOk.Text = My.Resources.Resources.String18666
        Me.ActOk.UseVisualStyleBackColor = True
        '
        'Form_1098
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(850, 648)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font(My.Resources.Resources.String18640, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = My.Resources.Resources.String18684
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = My.Resources.Resources.String18728
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtField6 As System.Windows.Forms.TextBox
    Friend WithEvents txtField4 As System.Windows.Forms.TextBox
    Friend WithEvents txtField3 As System.Windows.Forms.TextBox
    Friend WithEvents txtField2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField1 As System.Windows.Forms.TextBox
    Friend WithEvents txtField5 As System.Windows.Forms.TextBox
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
    Friend WithEvents txtField12 As System.Windows.Forms.TextBox
    Friend WithEvents txtField11 As System.Windows.Forms.TextBox
    Friend WithEvents txtField10 As System.Windows.Forms.TextBox
    Friend WithEvents txtField9 As System.Windows.Forms.TextBox
    Friend WithEvents txtField8 As System.Windows.Forms.TextBox
    Friend WithEvents cmbBoxNumber As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtField14 As System.Windows.Forms.TextBox
    Friend WithEvents txtField13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
