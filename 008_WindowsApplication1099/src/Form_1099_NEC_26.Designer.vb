<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_1099_NEC_26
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
        Me.txtField1c_2 = New System.Windows.Forms.TextBox()
        Me.txtField1c_1 = New System.Windows.Forms.TextBox()
        Me.txtField1d = New System.Windows.Forms.TextBox()
        Me.txtField1b = New System.Windows.Forms.TextBox()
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
        Me.txtCompanyPhone = New System.Windows.Forms.TextBox()
        Me.txtField3 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.cmbBoxNumber = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtField7_2 = New System.Windows.Forms.TextBox()
        Me.txtField7_1 = New System.Windows.Forms.TextBox()
        Me.txtField6_2 = New System.Windows.Forms.TextBox()
        Me.txtField5_2 = New System.Windows.Forms.TextBox()
        Me.txtField6_1 = New System.Windows.Forms.TextBox()
        Me.txtField5_1 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.txtField4 = New System.Windows.Forms.TextBox()
        Me.txtField1a = New System.Windows.Forms.TextBox()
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
        Me.SplitContainer1.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel1.BackgroundImage = Global.WindowsApplication_1099.My.Resources.Resources.f1099nec_26
        Me.SplitContainer1.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SplitContainer1.Panel1.CausesValidation = False
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1c_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1c_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1d)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1b)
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmbBoxNumber)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label12)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField7_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField7_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField6_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField5_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField6_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField5_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1a)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorID)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkCorrected)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkVoid)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActCancel)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActOk)
        Me.SplitContainer1.Size = New System.Drawing.Size(850, 619)
        Me.SplitContainer1.SplitterDistance = 552
        Me.SplitContainer1.TabIndex = 0
        Me.SplitContainer1.TabStop = False
        '
        'txtField1c_2
        '
        Me.txtField1c_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1c_2.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1c_2.Location = New System.Drawing.Point(631, 225)
        Me.txtField1c_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1c_2.MaxLength = 0
        Me.txtField1c_2.Name = "txtField1c_2"
        Me.txtField1c_2.Size = New System.Drawing.Size(57, 21)
        Me.txtField1c_2.TabIndex = 113
        '
        'txtField1c_1
        '
        Me.txtField1c_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1c_1.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1c_1.Location = New System.Drawing.Point(553, 225)
        Me.txtField1c_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1c_1.MaxLength = 0
        Me.txtField1c_1.Name = "txtField1c_1"
        Me.txtField1c_1.Size = New System.Drawing.Size(57, 21)
        Me.txtField1c_1.TabIndex = 112
        '
        'txtField1d
        '
        Me.txtField1d.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1d.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1d.Location = New System.Drawing.Point(434, 276)
        Me.txtField1d.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1d.MaxLength = 0
        Me.txtField1d.Name = "txtField1d"
        Me.txtField1d.Size = New System.Drawing.Size(109, 21)
        Me.txtField1d.TabIndex = 111
        Me.txtField1d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField1b
        '
        Me.txtField1b.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1b.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1b.Location = New System.Drawing.Point(434, 225)
        Me.txtField1b.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1b.MaxLength = 0
        Me.txtField1b.Name = "txtField1b"
        Me.txtField1b.Size = New System.Drawing.Size(109, 21)
        Me.txtField1b.TabIndex = 110
        Me.txtField1b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVendorState
        '
        Me.txtVendorState.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorState.Enabled = False
        Me.txtVendorState.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorState.Location = New System.Drawing.Point(77, 378)
        Me.txtVendorState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorState.MaxLength = 20
        Me.txtVendorState.Name = "txtVendorState"
        Me.txtVendorState.ReadOnly = True
        Me.txtVendorState.Size = New System.Drawing.Size(66, 21)
        Me.txtVendorState.TabIndex = 109
        '
        'txtCompanyState
        '
        Me.txtCompanyState.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyState.Enabled = False
        Me.txtCompanyState.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyState.Location = New System.Drawing.Point(77, 181)
        Me.txtCompanyState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyState.MaxLength = 20
        Me.txtCompanyState.Name = "txtCompanyState"
        Me.txtCompanyState.ReadOnly = True
        Me.txtCompanyState.Size = New System.Drawing.Size(66, 21)
        Me.txtCompanyState.TabIndex = 108
        '
        'txtVendorZip
        '
        Me.txtVendorZip.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorZip.Enabled = False
        Me.txtVendorZip.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorZip.Location = New System.Drawing.Point(297, 375)
        Me.txtVendorZip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorZip.MaxLength = 20
        Me.txtVendorZip.Name = "txtVendorZip"
        Me.txtVendorZip.ReadOnly = True
        Me.txtVendorZip.Size = New System.Drawing.Size(110, 21)
        Me.txtVendorZip.TabIndex = 107
        '
        'txtCompanyZip
        '
        Me.txtCompanyZip.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyZip.Enabled = False
        Me.txtCompanyZip.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyZip.Location = New System.Drawing.Point(297, 181)
        Me.txtCompanyZip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyZip.MaxLength = 20
        Me.txtCompanyZip.Name = "txtCompanyZip"
        Me.txtCompanyZip.ReadOnly = True
        Me.txtCompanyZip.Size = New System.Drawing.Size(110, 21)
        Me.txtCompanyZip.TabIndex = 106
        '
        'txtVendorCity
        '
        Me.txtVendorCity.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorCity.Enabled = False
        Me.txtVendorCity.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorCity.Location = New System.Drawing.Point(76, 346)
        Me.txtVendorCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorCity.MaxLength = 20
        Me.txtVendorCity.Name = "txtVendorCity"
        Me.txtVendorCity.ReadOnly = True
        Me.txtVendorCity.Size = New System.Drawing.Size(331, 21)
        Me.txtVendorCity.TabIndex = 105
        '
        'txtVendorRoom
        '
        Me.txtVendorRoom.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorRoom.Enabled = False
        Me.txtVendorRoom.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorRoom.Location = New System.Drawing.Point(344, 313)
        Me.txtVendorRoom.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorRoom.MaxLength = 20
        Me.txtVendorRoom.Name = "txtVendorRoom"
        Me.txtVendorRoom.ReadOnly = True
        Me.txtVendorRoom.Size = New System.Drawing.Size(63, 21)
        Me.txtVendorRoom.TabIndex = 104
        '
        'txtVendorStreet
        '
        Me.txtVendorStreet.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorStreet.Enabled = False
        Me.txtVendorStreet.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorStreet.Location = New System.Drawing.Point(76, 313)
        Me.txtVendorStreet.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorStreet.MaxLength = 20
        Me.txtVendorStreet.Name = "txtVendorStreet"
        Me.txtVendorStreet.ReadOnly = True
        Me.txtVendorStreet.Size = New System.Drawing.Size(237, 21)
        Me.txtVendorStreet.TabIndex = 103
        '
        'txtVendorName
        '
        Me.txtVendorName.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorName.Enabled = False
        Me.txtVendorName.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorName.Location = New System.Drawing.Point(76, 265)
        Me.txtVendorName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorName.MaxLength = 20
        Me.txtVendorName.Name = "txtVendorName"
        Me.txtVendorName.ReadOnly = True
        Me.txtVendorName.Size = New System.Drawing.Size(331, 21)
        Me.txtVendorName.TabIndex = 102
        '
        'txtVendorTIN
        '
        Me.txtVendorTIN.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorTIN.Enabled = False
        Me.txtVendorTIN.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorTIN.Location = New System.Drawing.Point(244, 216)
        Me.txtVendorTIN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorTIN.MaxLength = 20
        Me.txtVendorTIN.Name = "txtVendorTIN"
        Me.txtVendorTIN.ReadOnly = True
        Me.txtVendorTIN.Size = New System.Drawing.Size(163, 21)
        Me.txtVendorTIN.TabIndex = 101
        '
        'txtCompanyCity
        '
        Me.txtCompanyCity.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyCity.Enabled = False
        Me.txtCompanyCity.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyCity.Location = New System.Drawing.Point(76, 142)
        Me.txtCompanyCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyCity.MaxLength = 20
        Me.txtCompanyCity.Name = "txtCompanyCity"
        Me.txtCompanyCity.ReadOnly = True
        Me.txtCompanyCity.Size = New System.Drawing.Size(212, 21)
        Me.txtCompanyCity.TabIndex = 100
        '
        'txtCompanyRoom
        '
        Me.txtCompanyRoom.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyRoom.Enabled = False
        Me.txtCompanyRoom.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyRoom.Location = New System.Drawing.Point(297, 113)
        Me.txtCompanyRoom.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyRoom.MaxLength = 20
        Me.txtCompanyRoom.Name = "txtCompanyRoom"
        Me.txtCompanyRoom.ReadOnly = True
        Me.txtCompanyRoom.Size = New System.Drawing.Size(110, 21)
        Me.txtCompanyRoom.TabIndex = 99
        '
        'txtCompanyStreet
        '
        Me.txtCompanyStreet.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyStreet.Enabled = False
        Me.txtCompanyStreet.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyStreet.Location = New System.Drawing.Point(77, 113)
        Me.txtCompanyStreet.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyStreet.MaxLength = 20
        Me.txtCompanyStreet.Name = "txtCompanyStreet"
        Me.txtCompanyStreet.ReadOnly = True
        Me.txtCompanyStreet.Size = New System.Drawing.Size(211, 21)
        Me.txtCompanyStreet.TabIndex = 98
        '
        'txtCompanyName
        '
        Me.txtCompanyName.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyName.Enabled = False
        Me.txtCompanyName.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyName.Location = New System.Drawing.Point(76, 70)
        Me.txtCompanyName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyName.MaxLength = 20
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.ReadOnly = True
        Me.txtCompanyName.Size = New System.Drawing.Size(330, 21)
        Me.txtCompanyName.TabIndex = 97
        '
        'txtCompanyTIN
        '
        Me.txtCompanyTIN.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyTIN.Enabled = False
        Me.txtCompanyTIN.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyTIN.Location = New System.Drawing.Point(76, 216)
        Me.txtCompanyTIN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyTIN.MaxLength = 20
        Me.txtCompanyTIN.Name = "txtCompanyTIN"
        Me.txtCompanyTIN.ReadOnly = True
        Me.txtCompanyTIN.Size = New System.Drawing.Size(159, 21)
        Me.txtCompanyTIN.TabIndex = 96
        '
        'txtCompanyPhone
        '
        Me.txtCompanyPhone.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyPhone.Enabled = False
        Me.txtCompanyPhone.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyPhone.Location = New System.Drawing.Point(297, 142)
        Me.txtCompanyPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyPhone.MaxLength = 20
        Me.txtCompanyPhone.Name = "txtCompanyPhone"
        Me.txtCompanyPhone.ReadOnly = True
        Me.txtCompanyPhone.Size = New System.Drawing.Size(110, 21)
        Me.txtCompanyPhone.TabIndex = 95
        '
        'txtField3
        '
        Me.txtField3.BackColor = System.Drawing.SystemColors.Info
        Me.txtField3.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField3.Location = New System.Drawing.Point(434, 375)
        Me.txtField3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField3.MaxLength = 0
        Me.txtField3.Name = "txtField3"
        Me.txtField3.Size = New System.Drawing.Size(109, 21)
        Me.txtField3.TabIndex = 1
        Me.txtField3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(578, 126)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.MaxLength = 0
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(45, 21)
        Me.TextBox1.TabIndex = 94
        Me.TextBox1.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(667, 313)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 93
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'cmbBoxNumber
        '
        Me.cmbBoxNumber.BackColor = System.Drawing.SystemColors.Info
        Me.cmbBoxNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBoxNumber.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.Label12.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(606, 16)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 16)
        Me.Label12.TabIndex = 92
        Me.Label12.Text = "Correction Box:"
        '
        'txtField7_2
        '
        Me.txtField7_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField7_2.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField7_2.Location = New System.Drawing.Point(717, 478)
        Me.txtField7_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField7_2.MaxLength = 0
        Me.txtField7_2.Name = "txtField7_2"
        Me.txtField7_2.Size = New System.Drawing.Size(85, 21)
        Me.txtField7_2.TabIndex = 8
        Me.txtField7_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField7_1
        '
        Me.txtField7_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField7_1.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField7_1.Location = New System.Drawing.Point(717, 458)
        Me.txtField7_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField7_1.MaxLength = 0
        Me.txtField7_1.Name = "txtField7_1"
        Me.txtField7_1.Size = New System.Drawing.Size(85, 21)
        Me.txtField7_1.TabIndex = 5
        Me.txtField7_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField6_2
        '
        Me.txtField6_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField6_2.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField6_2.Location = New System.Drawing.Point(559, 478)
        Me.txtField6_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField6_2.MaxLength = 0
        Me.txtField6_2.Name = "txtField6_2"
        Me.txtField6_2.Size = New System.Drawing.Size(129, 21)
        Me.txtField6_2.TabIndex = 7
        '
        'txtField5_2
        '
        Me.txtField5_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5_2.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5_2.Location = New System.Drawing.Point(434, 478)
        Me.txtField5_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5_2.MaxLength = 0
        Me.txtField5_2.Name = "txtField5_2"
        Me.txtField5_2.Size = New System.Drawing.Size(109, 21)
        Me.txtField5_2.TabIndex = 6
        Me.txtField5_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField6_1
        '
        Me.txtField6_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField6_1.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField6_1.Location = New System.Drawing.Point(559, 458)
        Me.txtField6_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField6_1.MaxLength = 0
        Me.txtField6_1.Name = "txtField6_1"
        Me.txtField6_1.Size = New System.Drawing.Size(129, 21)
        Me.txtField6_1.TabIndex = 4
        '
        'txtField5_1
        '
        Me.txtField5_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5_1.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5_1.Location = New System.Drawing.Point(434, 458)
        Me.txtField5_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5_1.MaxLength = 0
        Me.txtField5_1.Name = "txtField5_1"
        Me.txtField5_1.Size = New System.Drawing.Size(109, 21)
        Me.txtField5_1.TabIndex = 3
        Me.txtField5_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(373, 465)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 22
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'txtField4
        '
        Me.txtField4.BackColor = System.Drawing.SystemColors.Info
        Me.txtField4.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField4.Location = New System.Drawing.Point(434, 427)
        Me.txtField4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField4.MaxLength = 0
        Me.txtField4.Name = "txtField4"
        Me.txtField4.Size = New System.Drawing.Size(109, 21)
        Me.txtField4.TabIndex = 2
        Me.txtField4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField1a
        '
        Me.txtField1a.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1a.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1a.Location = New System.Drawing.Point(434, 173)
        Me.txtField1a.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1a.MaxLength = 0
        Me.txtField1a.Name = "txtField1a"
        Me.txtField1a.Size = New System.Drawing.Size(109, 21)
        Me.txtField1a.TabIndex = 0
        Me.txtField1a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVendorID
        '
        Me.txtVendorID.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorID.Enabled = False
        Me.txtVendorID.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorID.Location = New System.Drawing.Point(86, 467)
        Me.txtVendorID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorID.MaxLength = 0
        Me.txtVendorID.Name = "txtVendorID"
        Me.txtVendorID.ReadOnly = True
        Me.txtVendorID.Size = New System.Drawing.Size(144, 21)
        Me.txtVendorID.TabIndex = 73
        '
        'chkCorrected
        '
        Me.chkCorrected.AutoSize = True
        Me.chkCorrected.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.chkVoid.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVoid.Location = New System.Drawing.Point(260, 34)
        Me.chkVoid.Margin = New System.Windows.Forms.Padding(4)
        Me.chkVoid.Name = "chkVoid"
        Me.chkVoid.Size = New System.Drawing.Size(15, 14)
        Me.chkVoid.TabIndex = 19
        Me.chkVoid.UseVisualStyleBackColor = True
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(727, 15)
        Me.ActCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.ActCancel.Name = "ActCancel"
        Me.ActCancel.Size = New System.Drawing.Size(110, 35)
        Me.ActCancel.TabIndex = 1
        Me.ActCancel.Text = "Close"
        Me.ActCancel.UseVisualStyleBackColor = True
        '
        'ActOk
        '
        Me.ActOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ActOk.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActOk.Location = New System.Drawing.Point(609, 15)
        Me.ActOk.Margin = New System.Windows.Forms.Padding(4)
        Me.ActOk.Name = "ActOk"
        Me.ActOk.Size = New System.Drawing.Size(110, 35)
        Me.ActOk.TabIndex = 0
        Me.ActOk.Text = "OK"
        Me.ActOk.UseVisualStyleBackColor = True
        '
        'Form_1099_NEC_26
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.ActCancel
        Me.ClientSize = New System.Drawing.Size(850, 619)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font(My.Resources.Font_Strings.f_Font, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_1099_NEC_26"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "1099-NEC"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtField4 As System.Windows.Forms.TextBox
    Friend WithEvents txtField1a As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorID As System.Windows.Forms.TextBox
    Friend WithEvents chkCorrected As System.Windows.Forms.CheckBox
    Friend WithEvents chkVoid As System.Windows.Forms.CheckBox
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActOk As C1.Win.C1Input.C1Button
    Friend WithEvents txtField7_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField7_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtField6_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField5_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField6_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtField5_1 As System.Windows.Forms.TextBox
    Friend WithEvents cmbBoxNumber As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents txtField3 As System.Windows.Forms.TextBox
    Friend WithEvents txtField1c_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField1c_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtField1d As System.Windows.Forms.TextBox
    Friend WithEvents txtField1b As System.Windows.Forms.TextBox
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
