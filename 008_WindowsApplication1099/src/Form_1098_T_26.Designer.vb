<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_1098_T_26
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
        Me.txtVendorState = New System.Windows.Forms.TextBox()
        Me.txtCompanyState = New System.Windows.Forms.TextBox()
        Me.txtVendorZip = New System.Windows.Forms.TextBox()
        Me.txtCompanyZip = New System.Windows.Forms.TextBox()
        Me.txtVendorCity = New System.Windows.Forms.TextBox()
        Me.txtVendorRoom = New System.Windows.Forms.TextBox()
        Me.txtVendorStreet = New System.Windows.Forms.TextBox()
        Me.txtVendorName = New System.Windows.Forms.TextBox()
        Me.txtVendorTIN = New System.Windows.Forms.TextBox()
        Me.txtCompanyCity = New System.Windows.Forms.TextBox()
        Me.txtCompanyRoom = New System.Windows.Forms.TextBox()
        Me.txtCompanyStreet = New System.Windows.Forms.TextBox()
        Me.txtCompanyName = New System.Windows.Forms.TextBox()
        Me.txtCompanyTIN = New System.Windows.Forms.TextBox()
        Me.cmbBoxNumber = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.txtField10 = New System.Windows.Forms.TextBox()
        Me.txtField6 = New System.Windows.Forms.TextBox()
        Me.txtField5 = New System.Windows.Forms.TextBox()
        Me.txtField4 = New System.Windows.Forms.TextBox()
        Me.txtField1 = New System.Windows.Forms.TextBox()
        Me.txtVendorID = New System.Windows.Forms.TextBox()
        Me.chkCorrected = New System.Windows.Forms.CheckBox()
        Me.chkVoid = New System.Windows.Forms.CheckBox()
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
        Me.SplitContainer1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.AutoScroll = True
        Me.SplitContainer1.Panel1.BackgroundImage = Global.WindowsApplication_1099.My.Resources.Resources.f1098t_26
        Me.SplitContainer1.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmbBoxNumber)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label12)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField10)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorID)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkCorrected)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkVoid)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActCancel)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActOk)
        Me.SplitContainer1.Size = New System.Drawing.Size(850, 472)
        Me.SplitContainer1.SplitterDistance = 406
        Me.SplitContainer1.TabIndex = 0
        Me.SplitContainer1.TabStop = False
        '
        'txtVendorState
        '
        Me.txtVendorState.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorState.Enabled = False
        Me.txtVendorState.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorState.Location = New System.Drawing.Point(188, 278)
        Me.txtVendorState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorState.MaxLength = 20
        Me.txtVendorState.Name = "txtVendorState"
        Me.txtVendorState.ReadOnly = True
        Me.txtVendorState.Size = New System.Drawing.Size(66, 21)
        Me.txtVendorState.TabIndex = 94
        '
        'txtCompanyState
        '
        Me.txtCompanyState.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyState.Enabled = False
        Me.txtCompanyState.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyState.Location = New System.Drawing.Point(188, 127)
        Me.txtCompanyState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyState.MaxLength = 20
        Me.txtCompanyState.Name = "txtCompanyState"
        Me.txtCompanyState.ReadOnly = True
        Me.txtCompanyState.Size = New System.Drawing.Size(66, 21)
        Me.txtCompanyState.TabIndex = 93
        '
        'txtVendorZip
        '
        Me.txtVendorZip.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorZip.Enabled = False
        Me.txtVendorZip.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorZip.Location = New System.Drawing.Point(318, 281)
        Me.txtVendorZip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorZip.MaxLength = 20
        Me.txtVendorZip.Name = "txtVendorZip"
        Me.txtVendorZip.ReadOnly = True
        Me.txtVendorZip.Size = New System.Drawing.Size(75, 21)
        Me.txtVendorZip.TabIndex = 92
        '
        'txtCompanyZip
        '
        Me.txtCompanyZip.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyZip.Enabled = False
        Me.txtCompanyZip.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyZip.Location = New System.Drawing.Point(318, 127)
        Me.txtCompanyZip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyZip.MaxLength = 20
        Me.txtCompanyZip.Name = "txtCompanyZip"
        Me.txtCompanyZip.ReadOnly = True
        Me.txtCompanyZip.Size = New System.Drawing.Size(75, 21)
        Me.txtCompanyZip.TabIndex = 91
        '
        'txtVendorCity
        '
        Me.txtVendorCity.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorCity.Enabled = False
        Me.txtVendorCity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorCity.Location = New System.Drawing.Point(73, 276)
        Me.txtVendorCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorCity.MaxLength = 20
        Me.txtVendorCity.Name = "txtVendorCity"
        Me.txtVendorCity.ReadOnly = True
        Me.txtVendorCity.Size = New System.Drawing.Size(107, 21)
        Me.txtVendorCity.TabIndex = 90
        '
        'txtVendorRoom
        '
        Me.txtVendorRoom.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorRoom.Enabled = False
        Me.txtVendorRoom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorRoom.Location = New System.Drawing.Point(318, 243)
        Me.txtVendorRoom.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorRoom.MaxLength = 20
        Me.txtVendorRoom.Name = "txtVendorRoom"
        Me.txtVendorRoom.ReadOnly = True
        Me.txtVendorRoom.Size = New System.Drawing.Size(75, 21)
        Me.txtVendorRoom.TabIndex = 89
        '
        'txtVendorStreet
        '
        Me.txtVendorStreet.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorStreet.Enabled = False
        Me.txtVendorStreet.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorStreet.Location = New System.Drawing.Point(73, 244)
        Me.txtVendorStreet.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorStreet.MaxLength = 20
        Me.txtVendorStreet.Name = "txtVendorStreet"
        Me.txtVendorStreet.ReadOnly = True
        Me.txtVendorStreet.Size = New System.Drawing.Size(237, 21)
        Me.txtVendorStreet.TabIndex = 88
        '
        'txtVendorName
        '
        Me.txtVendorName.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorName.Enabled = False
        Me.txtVendorName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorName.Location = New System.Drawing.Point(73, 212)
        Me.txtVendorName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorName.MaxLength = 20
        Me.txtVendorName.Name = "txtVendorName"
        Me.txtVendorName.ReadOnly = True
        Me.txtVendorName.Size = New System.Drawing.Size(320, 21)
        Me.txtVendorName.TabIndex = 87
        '
        'txtVendorTIN
        '
        Me.txtVendorTIN.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorTIN.Enabled = False
        Me.txtVendorTIN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorTIN.Location = New System.Drawing.Point(240, 178)
        Me.txtVendorTIN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorTIN.MaxLength = 20
        Me.txtVendorTIN.Name = "txtVendorTIN"
        Me.txtVendorTIN.ReadOnly = True
        Me.txtVendorTIN.Size = New System.Drawing.Size(153, 21)
        Me.txtVendorTIN.TabIndex = 86
        '
        'txtCompanyCity
        '
        Me.txtCompanyCity.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyCity.Enabled = False
        Me.txtCompanyCity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyCity.Location = New System.Drawing.Point(73, 127)
        Me.txtCompanyCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyCity.MaxLength = 20
        Me.txtCompanyCity.Name = "txtCompanyCity"
        Me.txtCompanyCity.ReadOnly = True
        Me.txtCompanyCity.Size = New System.Drawing.Size(107, 21)
        Me.txtCompanyCity.TabIndex = 85
        '
        'txtCompanyRoom
        '
        Me.txtCompanyRoom.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyRoom.Enabled = False
        Me.txtCompanyRoom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyRoom.Location = New System.Drawing.Point(318, 94)
        Me.txtCompanyRoom.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyRoom.MaxLength = 20
        Me.txtCompanyRoom.Name = "txtCompanyRoom"
        Me.txtCompanyRoom.ReadOnly = True
        Me.txtCompanyRoom.Size = New System.Drawing.Size(75, 21)
        Me.txtCompanyRoom.TabIndex = 84
        '
        'txtCompanyStreet
        '
        Me.txtCompanyStreet.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyStreet.Enabled = False
        Me.txtCompanyStreet.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyStreet.Location = New System.Drawing.Point(73, 94)
        Me.txtCompanyStreet.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyStreet.MaxLength = 20
        Me.txtCompanyStreet.Name = "txtCompanyStreet"
        Me.txtCompanyStreet.ReadOnly = True
        Me.txtCompanyStreet.Size = New System.Drawing.Size(237, 21)
        Me.txtCompanyStreet.TabIndex = 83
        '
        'txtCompanyName
        '
        Me.txtCompanyName.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyName.Enabled = False
        Me.txtCompanyName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyName.Location = New System.Drawing.Point(73, 60)
        Me.txtCompanyName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyName.MaxLength = 20
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.ReadOnly = True
        Me.txtCompanyName.Size = New System.Drawing.Size(320, 21)
        Me.txtCompanyName.TabIndex = 82
        '
        'txtCompanyTIN
        '
        Me.txtCompanyTIN.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyTIN.Enabled = False
        Me.txtCompanyTIN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyTIN.Location = New System.Drawing.Point(73, 178)
        Me.txtCompanyTIN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyTIN.MaxLength = 20
        Me.txtCompanyTIN.Name = "txtCompanyTIN"
        Me.txtCompanyTIN.ReadOnly = True
        Me.txtCompanyTIN.Size = New System.Drawing.Size(159, 21)
        Me.txtCompanyTIN.TabIndex = 81
        '
        'cmbBoxNumber
        '
        Me.cmbBoxNumber.BackColor = System.Drawing.SystemColors.Info
        Me.cmbBoxNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBoxNumber.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBoxNumber.FormattingEnabled = True
        Me.cmbBoxNumber.Location = New System.Drawing.Point(727, 13)
        Me.cmbBoxNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbBoxNumber.Name = "cmbBoxNumber"
        Me.cmbBoxNumber.Size = New System.Drawing.Size(110, 23)
        Me.cmbBoxNumber.TabIndex = 6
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
        Me.Label12.TabIndex = 80
        Me.Label12.Text = "Box Number"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.Location = New System.Drawing.Point(529, 314)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 79
        Me.CheckBox4.TabStop = False
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(393, 314)
        Me.CheckBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 78
        Me.CheckBox3.TabStop = False
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(670, 285)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 77
        Me.CheckBox2.TabStop = False
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'txtField10
        '
        Me.txtField10.BackColor = System.Drawing.SystemColors.Info
        Me.txtField10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField10.Location = New System.Drawing.Point(565, 310)
        Me.txtField10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField10.MaxLength = 20
        Me.txtField10.Name = "txtField10"
        Me.txtField10.Size = New System.Drawing.Size(111, 21)
        Me.txtField10.TabIndex = 5
        Me.txtField10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField6
        '
        Me.txtField6.BackColor = System.Drawing.SystemColors.Info
        Me.txtField6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField6.Location = New System.Drawing.Point(424, 278)
        Me.txtField6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField6.MaxLength = 20
        Me.txtField6.Name = "txtField6"
        Me.txtField6.Size = New System.Drawing.Size(109, 21)
        Me.txtField6.TabIndex = 4
        Me.txtField6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5
        '
        Me.txtField5.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5.Location = New System.Drawing.Point(564, 213)
        Me.txtField5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5.MaxLength = 20
        Me.txtField5.Name = "txtField5"
        Me.txtField5.Size = New System.Drawing.Size(112, 21)
        Me.txtField5.TabIndex = 3
        Me.txtField5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField4
        '
        Me.txtField4.BackColor = System.Drawing.SystemColors.Info
        Me.txtField4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField4.Location = New System.Drawing.Point(424, 213)
        Me.txtField4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField4.MaxLength = 20
        Me.txtField4.Name = "txtField4"
        Me.txtField4.Size = New System.Drawing.Size(109, 21)
        Me.txtField4.TabIndex = 2
        Me.txtField4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField1
        '
        Me.txtField1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1.Location = New System.Drawing.Point(424, 79)
        Me.txtField1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1.MaxLength = 20
        Me.txtField1.Name = "txtField1"
        Me.txtField1.Size = New System.Drawing.Size(109, 21)
        Me.txtField1.TabIndex = 0
        Me.txtField1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVendorID
        '
        Me.txtVendorID.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorID.Enabled = False
        Me.txtVendorID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorID.Location = New System.Drawing.Point(149, 310)
        Me.txtVendorID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorID.MaxLength = 20
        Me.txtVendorID.Name = "txtVendorID"
        Me.txtVendorID.ReadOnly = True
        Me.txtVendorID.Size = New System.Drawing.Size(127, 21)
        Me.txtVendorID.TabIndex = 73
        '
        'chkCorrected
        '
        Me.chkCorrected.AutoSize = True
        Me.chkCorrected.BackColor = System.Drawing.Color.Transparent
        Me.chkCorrected.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCorrected.Location = New System.Drawing.Point(339, 34)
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
        Me.chkVoid.Location = New System.Drawing.Point(261, 34)
        Me.chkVoid.Margin = New System.Windows.Forms.Padding(4)
        Me.chkVoid.Name = "chkVoid"
        Me.chkVoid.Size = New System.Drawing.Size(15, 14)
        Me.chkVoid.TabIndex = 56
        Me.chkVoid.TabStop = False
        Me.chkVoid.UseVisualStyleBackColor = False
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(727, 13)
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
        Me.ActOk.Location = New System.Drawing.Point(609, 13)
        Me.ActOk.Margin = New System.Windows.Forms.Padding(4)
        Me.ActOk.Name = "ActOk"
        Me.ActOk.Size = New System.Drawing.Size(110, 35)
        Me.ActOk.TabIndex = 0
        Me.ActOk.Text = "Save"
        Me.ActOk.UseVisualStyleBackColor = True
        '
        'Form_1098_T_26
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.ActCancel
        Me.CaptionFont = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(850, 472)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_1098_T_26"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "1098-T"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActOk As C1.Win.C1Input.C1Button
    Friend WithEvents txtField5 As System.Windows.Forms.TextBox
    Friend WithEvents txtField4 As System.Windows.Forms.TextBox
    Friend WithEvents txtField1 As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorID As System.Windows.Forms.TextBox
    Friend WithEvents chkCorrected As System.Windows.Forms.CheckBox
    Friend WithEvents chkVoid As System.Windows.Forms.CheckBox
    Friend WithEvents txtField10 As System.Windows.Forms.TextBox
    Friend WithEvents txtField6 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbBoxNumber As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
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
End Class
