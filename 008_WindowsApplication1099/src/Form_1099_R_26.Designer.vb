<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_1099_R_26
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
        Me.txtField11 = New System.Windows.Forms.TextBox()
        Me.cmbBoxNumber = New System.Windows.Forms.ComboBox()
        Me.txtField10 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtField17_2 = New System.Windows.Forms.TextBox()
        Me.txtField16_2 = New System.Windows.Forms.TextBox()
        Me.txtField15_2 = New System.Windows.Forms.TextBox()
        Me.txtField17_1 = New System.Windows.Forms.TextBox()
        Me.txtField16_1 = New System.Windows.Forms.TextBox()
        Me.txtField15_1 = New System.Windows.Forms.TextBox()
        Me.txtField14_2 = New System.Windows.Forms.TextBox()
        Me.txtField13_2 = New System.Windows.Forms.TextBox()
        Me.txtField12_2 = New System.Windows.Forms.TextBox()
        Me.txtField14_1 = New System.Windows.Forms.TextBox()
        Me.txtField13_1 = New System.Windows.Forms.TextBox()
        Me.txtField12_1 = New System.Windows.Forms.TextBox()
        Me.txtField9b = New System.Windows.Forms.TextBox()
        Me.txtField9a = New System.Windows.Forms.TextBox()
        Me.txtField8p = New System.Windows.Forms.TextBox()
        Me.ActOk = New C1.Win.C1Input.C1Button()
        Me.txtField8 = New System.Windows.Forms.TextBox()
        Me.ActCancel = New C1.Win.C1Input.C1Button()
        Me.txtField7a = New System.Windows.Forms.TextBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.txtField7d = New System.Windows.Forms.TextBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.txtVendorState = New System.Windows.Forms.TextBox()
        Me.txtVendorZip = New System.Windows.Forms.TextBox()
        Me.txtVendorCity = New System.Windows.Forms.TextBox()
        Me.txtVendorRoom = New System.Windows.Forms.TextBox()
        Me.txtVendorStreet = New System.Windows.Forms.TextBox()
        Me.txtVendorName = New System.Windows.Forms.TextBox()
        Me.txtCompanyState = New System.Windows.Forms.TextBox()
        Me.txtCompanyZip = New System.Windows.Forms.TextBox()
        Me.txtCompanyCity = New System.Windows.Forms.TextBox()
        Me.txtCompanyRoom = New System.Windows.Forms.TextBox()
        Me.txtCompanyStreet = New System.Windows.Forms.TextBox()
        Me.txtCompanyName = New System.Windows.Forms.TextBox()
        Me.txtVendorTIN = New System.Windows.Forms.TextBox()
        Me.txtCompanyPhone = New System.Windows.Forms.TextBox()
        Me.txtCompanyTIN = New System.Windows.Forms.TextBox()
        Me.txtFieldDateOfPayment = New System.Windows.Forms.TextBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.txtField6 = New System.Windows.Forms.TextBox()
        Me.txtField5 = New System.Windows.Forms.TextBox()
        Me.txtField4 = New System.Windows.Forms.TextBox()
        Me.txtField3 = New System.Windows.Forms.TextBox()
        Me.txtField2a = New System.Windows.Forms.TextBox()
        Me.txtField1 = New System.Windows.Forms.TextBox()
        Me.txtVendorID = New System.Windows.Forms.TextBox()
        Me.chkCorrected = New System.Windows.Forms.CheckBox()
        Me.chkVoid = New System.Windows.Forms.CheckBox()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtField11
        '
        Me.txtField11.BackColor = System.Drawing.SystemColors.Info
        Me.txtField11.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField11.Location = New System.Drawing.Point(244, 424)
        Me.txtField11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField11.MaxLength = 20
        Me.txtField11.Name = "txtField11"
        Me.txtField11.Size = New System.Drawing.Size(84, 21)
        Me.txtField11.TabIndex = 13
        '
        'cmbBoxNumber
        '
        Me.cmbBoxNumber.BackColor = System.Drawing.SystemColors.Info
        Me.cmbBoxNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBoxNumber.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBoxNumber.FormattingEnabled = True
        Me.cmbBoxNumber.Location = New System.Drawing.Point(727, 16)
        Me.cmbBoxNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbBoxNumber.Name = "cmbBoxNumber"
        Me.cmbBoxNumber.Size = New System.Drawing.Size(110, 23)
        Me.cmbBoxNumber.TabIndex = 26
        '
        'txtField10
        '
        Me.txtField10.BackColor = System.Drawing.SystemColors.Info
        Me.txtField10.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField10.Location = New System.Drawing.Point(90, 424)
        Me.txtField10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField10.MaxLength = 20
        Me.txtField10.Name = "txtField10"
        Me.txtField10.Size = New System.Drawing.Size(134, 21)
        Me.txtField10.TabIndex = 12
        Me.txtField10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.LABEL, 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(606, 19)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(96, 16)
        Me.Label12.TabIndex = 62
        Me.Label12.Text = "Correction Type:"
        '
        'txtField17_2
        '
        Me.txtField17_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField17_2.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField17_2.Location = New System.Drawing.Point(705, 488)
        Me.txtField17_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField17_2.MaxLength = 20
        Me.txtField17_2.Name = "txtField17_2"
        Me.txtField17_2.Size = New System.Drawing.Size(118, 21)
        Me.txtField17_2.TabIndex = 25
        Me.txtField17_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField16_2
        '
        Me.txtField16_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField16_2.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField16_2.Location = New System.Drawing.Point(570, 488)
        Me.txtField16_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField16_2.MaxLength = 20
        Me.txtField16_2.Name = "txtField16_2"
        Me.txtField16_2.Size = New System.Drawing.Size(113, 21)
        Me.txtField16_2.TabIndex = 24
        '
        'txtField15_2
        '
        Me.txtField15_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField15_2.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField15_2.Location = New System.Drawing.Point(427, 488)
        Me.txtField15_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField15_2.MaxLength = 20
        Me.txtField15_2.Name = "txtField15_2"
        Me.txtField15_2.Size = New System.Drawing.Size(112, 21)
        Me.txtField15_2.TabIndex = 23
        Me.txtField15_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField17_1
        '
        Me.txtField17_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField17_1.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField17_1.Location = New System.Drawing.Point(705, 467)
        Me.txtField17_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField17_1.MaxLength = 20
        Me.txtField17_1.Name = "txtField17_1"
        Me.txtField17_1.Size = New System.Drawing.Size(118, 21)
        Me.txtField17_1.TabIndex = 22
        Me.txtField17_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField16_1
        '
        Me.txtField16_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField16_1.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField16_1.Location = New System.Drawing.Point(570, 467)
        Me.txtField16_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField16_1.MaxLength = 20
        Me.txtField16_1.Name = "txtField16_1"
        Me.txtField16_1.Size = New System.Drawing.Size(113, 21)
        Me.txtField16_1.TabIndex = 21
        '
        'txtField15_1
        '
        Me.txtField15_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField15_1.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField15_1.Location = New System.Drawing.Point(427, 467)
        Me.txtField15_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField15_1.MaxLength = 20
        Me.txtField15_1.Name = "txtField15_1"
        Me.txtField15_1.Size = New System.Drawing.Size(112, 21)
        Me.txtField15_1.TabIndex = 20
        Me.txtField15_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField14_2
        '
        Me.txtField14_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField14_2.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField14_2.Location = New System.Drawing.Point(705, 434)
        Me.txtField14_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField14_2.MaxLength = 20
        Me.txtField14_2.Name = "txtField14_2"
        Me.txtField14_2.Size = New System.Drawing.Size(118, 21)
        Me.txtField14_2.TabIndex = 19
        Me.txtField14_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField13_2
        '
        Me.txtField13_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField13_2.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField13_2.Location = New System.Drawing.Point(570, 434)
        Me.txtField13_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField13_2.MaxLength = 20
        Me.txtField13_2.Name = "txtField13_2"
        Me.txtField13_2.Size = New System.Drawing.Size(113, 21)
        Me.txtField13_2.TabIndex = 18
        '
        'txtField12_2
        '
        Me.txtField12_2.BackColor = System.Drawing.SystemColors.Info
        Me.txtField12_2.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField12_2.Location = New System.Drawing.Point(427, 434)
        Me.txtField12_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField12_2.MaxLength = 20
        Me.txtField12_2.Name = "txtField12_2"
        Me.txtField12_2.Size = New System.Drawing.Size(112, 21)
        Me.txtField12_2.TabIndex = 17
        Me.txtField12_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField14_1
        '
        Me.txtField14_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField14_1.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField14_1.Location = New System.Drawing.Point(705, 412)
        Me.txtField14_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField14_1.MaxLength = 20
        Me.txtField14_1.Name = "txtField14_1"
        Me.txtField14_1.Size = New System.Drawing.Size(118, 21)
        Me.txtField14_1.TabIndex = 16
        Me.txtField14_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField13_1
        '
        Me.txtField13_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField13_1.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField13_1.Location = New System.Drawing.Point(570, 412)
        Me.txtField13_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField13_1.MaxLength = 20
        Me.txtField13_1.Name = "txtField13_1"
        Me.txtField13_1.Size = New System.Drawing.Size(113, 21)
        Me.txtField13_1.TabIndex = 15
        '
        'txtField12_1
        '
        Me.txtField12_1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField12_1.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField12_1.Location = New System.Drawing.Point(427, 412)
        Me.txtField12_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField12_1.MaxLength = 20
        Me.txtField12_1.Name = "txtField12_1"
        Me.txtField12_1.Size = New System.Drawing.Size(112, 21)
        Me.txtField12_1.TabIndex = 14
        Me.txtField12_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField9b
        '
        Me.txtField9b.BackColor = System.Drawing.SystemColors.Info
        Me.txtField9b.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField9b.Location = New System.Drawing.Point(570, 380)
        Me.txtField9b.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField9b.MaxLength = 20
        Me.txtField9b.Name = "txtField9b"
        Me.txtField9b.Size = New System.Drawing.Size(113, 21)
        Me.txtField9b.TabIndex = 11
        Me.txtField9b.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField9a
        '
        Me.txtField9a.BackColor = System.Drawing.SystemColors.Info
        Me.txtField9a.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField9a.Location = New System.Drawing.Point(475, 377)
        Me.txtField9a.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField9a.MaxLength = 20
        Me.txtField9a.Name = "txtField9a"
        Me.txtField9a.Size = New System.Drawing.Size(50, 21)
        Me.txtField9a.TabIndex = 10
        '
        'txtField8p
        '
        Me.txtField8p.BackColor = System.Drawing.SystemColors.Info
        Me.txtField8p.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField8p.Location = New System.Drawing.Point(622, 344)
        Me.txtField8p.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField8p.MaxLength = 20
        Me.txtField8p.Name = "txtField8p"
        Me.txtField8p.Size = New System.Drawing.Size(51, 21)
        Me.txtField8p.TabIndex = 9
        '
        'ActOk
        '
        Me.ActOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ActOk.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.BUTTON, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.txtField8.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField8.Location = New System.Drawing.Point(427, 348)
        Me.txtField8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField8.MaxLength = 20
        Me.txtField8.Name = "txtField8"
        Me.txtField8.Size = New System.Drawing.Size(112, 21)
        Me.txtField8.TabIndex = 8
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.BUTTON, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(727, 16)
        Me.ActCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.ActCancel.Name = "ActCancel"
        Me.ActCancel.Size = New System.Drawing.Size(110, 35)
        Me.ActCancel.TabIndex = 1
        Me.ActCancel.Text = "Cancel"
        Me.ActCancel.UseVisualStyleBackColor = True
        '
        'txtField7a
        '
        Me.txtField7a.BackColor = System.Drawing.SystemColors.Info
        Me.txtField7a.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField7a.Location = New System.Drawing.Point(427, 309)
        Me.txtField7a.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField7a.MaxLength = 20
        Me.txtField7a.Name = "txtField7a"
        Me.txtField7a.Size = New System.Drawing.Size(50, 21)
        Me.txtField7a.TabIndex = 6
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.SECTION_HEADER, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackgroundImage = Global.WindowsApplication_1099.My.Resources.Resources.f1099r_26
        Me.SplitContainer1.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField7d)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorState)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorZip)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorCity)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorRoom)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorStreet)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCompanyState)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCompanyZip)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCompanyCity)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCompanyRoom)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCompanyStreet)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCompanyName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtVendorTIN)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCompanyPhone)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCompanyTIN)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtFieldDateOfPayment)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField11)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmbBoxNumber)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField10)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label12)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField17_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField16_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField15_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField17_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField16_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField15_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField14_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField13_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField12_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField14_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField13_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField12_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField9b)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField9a)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField8p)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField8)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField7a)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField2a)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1)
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
        Me.SplitContainer1.TabIndex = 1
        Me.SplitContainer1.TabStop = False
        '
        'txtField7d
        '
        Me.txtField7d.BackColor = System.Drawing.SystemColors.Info
        Me.txtField7d.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField7d.Location = New System.Drawing.Point(622, 315)
        Me.txtField7d.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField7d.MaxLength = 20
        Me.txtField7d.Name = "txtField7d"
        Me.txtField7d.Size = New System.Drawing.Size(61, 21)
        Me.txtField7d.TabIndex = 127
        Me.txtField7d.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox5.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.CHECKBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.Location = New System.Drawing.Point(572, 316)
        Me.CheckBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 126
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'txtVendorState
        '
        Me.txtVendorState.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorState.Enabled = False
        Me.txtVendorState.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorState.Location = New System.Drawing.Point(78, 381)
        Me.txtVendorState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorState.MaxLength = 20
        Me.txtVendorState.Name = "txtVendorState"
        Me.txtVendorState.ReadOnly = True
        Me.txtVendorState.Size = New System.Drawing.Size(56, 21)
        Me.txtVendorState.TabIndex = 125
        '
        'txtVendorZip
        '
        Me.txtVendorZip.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorZip.Enabled = False
        Me.txtVendorZip.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorZip.Location = New System.Drawing.Point(293, 381)
        Me.txtVendorZip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorZip.MaxLength = 20
        Me.txtVendorZip.Name = "txtVendorZip"
        Me.txtVendorZip.ReadOnly = True
        Me.txtVendorZip.Size = New System.Drawing.Size(106, 21)
        Me.txtVendorZip.TabIndex = 124
        '
        'txtVendorCity
        '
        Me.txtVendorCity.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorCity.Enabled = False
        Me.txtVendorCity.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorCity.Location = New System.Drawing.Point(78, 348)
        Me.txtVendorCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorCity.MaxLength = 20
        Me.txtVendorCity.Name = "txtVendorCity"
        Me.txtVendorCity.ReadOnly = True
        Me.txtVendorCity.Size = New System.Drawing.Size(321, 21)
        Me.txtVendorCity.TabIndex = 123
        '
        'txtVendorRoom
        '
        Me.txtVendorRoom.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorRoom.Enabled = False
        Me.txtVendorRoom.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorRoom.Location = New System.Drawing.Point(341, 316)
        Me.txtVendorRoom.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorRoom.MaxLength = 20
        Me.txtVendorRoom.Name = "txtVendorRoom"
        Me.txtVendorRoom.ReadOnly = True
        Me.txtVendorRoom.Size = New System.Drawing.Size(57, 21)
        Me.txtVendorRoom.TabIndex = 122
        '
        'txtVendorStreet
        '
        Me.txtVendorStreet.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorStreet.Enabled = False
        Me.txtVendorStreet.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorStreet.Location = New System.Drawing.Point(78, 316)
        Me.txtVendorStreet.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorStreet.MaxLength = 20
        Me.txtVendorStreet.Name = "txtVendorStreet"
        Me.txtVendorStreet.ReadOnly = True
        Me.txtVendorStreet.Size = New System.Drawing.Size(254, 21)
        Me.txtVendorStreet.TabIndex = 121
        '
        'txtVendorName
        '
        Me.txtVendorName.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorName.Enabled = False
        Me.txtVendorName.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorName.Location = New System.Drawing.Point(78, 271)
        Me.txtVendorName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorName.MaxLength = 20
        Me.txtVendorName.Name = "txtVendorName"
        Me.txtVendorName.ReadOnly = True
        Me.txtVendorName.Size = New System.Drawing.Size(320, 21)
        Me.txtVendorName.TabIndex = 120
        '
        'txtCompanyState
        '
        Me.txtCompanyState.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyState.Enabled = False
        Me.txtCompanyState.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyState.Location = New System.Drawing.Point(78, 180)
        Me.txtCompanyState.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyState.MaxLength = 20
        Me.txtCompanyState.Name = "txtCompanyState"
        Me.txtCompanyState.ReadOnly = True
        Me.txtCompanyState.Size = New System.Drawing.Size(66, 21)
        Me.txtCompanyState.TabIndex = 119
        '
        'txtCompanyZip
        '
        Me.txtCompanyZip.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyZip.Enabled = False
        Me.txtCompanyZip.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyZip.Location = New System.Drawing.Point(293, 180)
        Me.txtCompanyZip.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyZip.MaxLength = 20
        Me.txtCompanyZip.Name = "txtCompanyZip"
        Me.txtCompanyZip.ReadOnly = True
        Me.txtCompanyZip.Size = New System.Drawing.Size(106, 21)
        Me.txtCompanyZip.TabIndex = 118
        '
        'txtCompanyCity
        '
        Me.txtCompanyCity.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyCity.Enabled = False
        Me.txtCompanyCity.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyCity.Location = New System.Drawing.Point(78, 148)
        Me.txtCompanyCity.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyCity.MaxLength = 20
        Me.txtCompanyCity.Name = "txtCompanyCity"
        Me.txtCompanyCity.ReadOnly = True
        Me.txtCompanyCity.Size = New System.Drawing.Size(212, 21)
        Me.txtCompanyCity.TabIndex = 117
        '
        'txtCompanyRoom
        '
        Me.txtCompanyRoom.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyRoom.Enabled = False
        Me.txtCompanyRoom.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyRoom.Location = New System.Drawing.Point(293, 114)
        Me.txtCompanyRoom.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyRoom.MaxLength = 20
        Me.txtCompanyRoom.Name = "txtCompanyRoom"
        Me.txtCompanyRoom.ReadOnly = True
        Me.txtCompanyRoom.Size = New System.Drawing.Size(105, 21)
        Me.txtCompanyRoom.TabIndex = 116
        '
        'txtCompanyStreet
        '
        Me.txtCompanyStreet.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyStreet.Enabled = False
        Me.txtCompanyStreet.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyStreet.Location = New System.Drawing.Point(78, 114)
        Me.txtCompanyStreet.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyStreet.MaxLength = 20
        Me.txtCompanyStreet.Name = "txtCompanyStreet"
        Me.txtCompanyStreet.ReadOnly = True
        Me.txtCompanyStreet.Size = New System.Drawing.Size(212, 21)
        Me.txtCompanyStreet.TabIndex = 115
        '
        'txtCompanyName
        '
        Me.txtCompanyName.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyName.Enabled = False
        Me.txtCompanyName.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyName.Location = New System.Drawing.Point(78, 69)
        Me.txtCompanyName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyName.MaxLength = 20
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.ReadOnly = True
        Me.txtCompanyName.Size = New System.Drawing.Size(320, 21)
        Me.txtCompanyName.TabIndex = 114
        '
        'txtVendorTIN
        '
        Me.txtVendorTIN.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorTIN.Enabled = False
        Me.txtVendorTIN.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorTIN.Location = New System.Drawing.Point(244, 220)
        Me.txtVendorTIN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorTIN.MaxLength = 20
        Me.txtVendorTIN.Name = "txtVendorTIN"
        Me.txtVendorTIN.ReadOnly = True
        Me.txtVendorTIN.Size = New System.Drawing.Size(154, 21)
        Me.txtVendorTIN.TabIndex = 113
        '
        'txtCompanyPhone
        '
        Me.txtCompanyPhone.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyPhone.Enabled = False
        Me.txtCompanyPhone.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyPhone.Location = New System.Drawing.Point(293, 148)
        Me.txtCompanyPhone.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyPhone.MaxLength = 20
        Me.txtCompanyPhone.Name = "txtCompanyPhone"
        Me.txtCompanyPhone.ReadOnly = True
        Me.txtCompanyPhone.Size = New System.Drawing.Size(105, 21)
        Me.txtCompanyPhone.TabIndex = 112
        '
        'txtCompanyTIN
        '
        Me.txtCompanyTIN.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyTIN.Enabled = False
        Me.txtCompanyTIN.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyTIN.Location = New System.Drawing.Point(78, 220)
        Me.txtCompanyTIN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCompanyTIN.MaxLength = 20
        Me.txtCompanyTIN.Name = "txtCompanyTIN"
        Me.txtCompanyTIN.ReadOnly = True
        Me.txtCompanyTIN.Size = New System.Drawing.Size(144, 21)
        Me.txtCompanyTIN.TabIndex = 111
        '
        'txtFieldDateOfPayment
        '
        Me.txtFieldDateOfPayment.BackColor = System.Drawing.SystemColors.Info
        Me.txtFieldDateOfPayment.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFieldDateOfPayment.Location = New System.Drawing.Point(329, 478)
        Me.txtFieldDateOfPayment.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFieldDateOfPayment.MaxLength = 20
        Me.txtFieldDateOfPayment.Name = "txtFieldDateOfPayment"
        Me.txtFieldDateOfPayment.Size = New System.Drawing.Size(81, 21)
        Me.txtFieldDateOfPayment.TabIndex = 75
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox4.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.CHECKBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.Location = New System.Drawing.Point(363, 431)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 74
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox3.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.CHECKBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(506, 316)
        Me.CheckBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 7
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.CHECKBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(642, 156)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 30
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.CHECKBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(522, 156)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 29
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'txtField6
        '
        Me.txtField6.BackColor = System.Drawing.SystemColors.Info
        Me.txtField6.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField6.Location = New System.Drawing.Point(570, 260)
        Me.txtField6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField6.MaxLength = 20
        Me.txtField6.Name = "txtField6"
        Me.txtField6.Size = New System.Drawing.Size(113, 21)
        Me.txtField6.TabIndex = 5
        Me.txtField6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5
        '
        Me.txtField5.BackColor = System.Drawing.SystemColors.Info
        Me.txtField5.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField5.Location = New System.Drawing.Point(427, 260)
        Me.txtField5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField5.MaxLength = 20
        Me.txtField5.Name = "txtField5"
        Me.txtField5.Size = New System.Drawing.Size(112, 21)
        Me.txtField5.TabIndex = 4
        Me.txtField5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField4
        '
        Me.txtField4.BackColor = System.Drawing.SystemColors.Info
        Me.txtField4.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField4.Location = New System.Drawing.Point(570, 201)
        Me.txtField4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField4.MaxLength = 20
        Me.txtField4.Name = "txtField4"
        Me.txtField4.Size = New System.Drawing.Size(113, 21)
        Me.txtField4.TabIndex = 3
        Me.txtField4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField3
        '
        Me.txtField3.BackColor = System.Drawing.SystemColors.Info
        Me.txtField3.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField3.Location = New System.Drawing.Point(427, 201)
        Me.txtField3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField3.MaxLength = 20
        Me.txtField3.Name = "txtField3"
        Me.txtField3.Size = New System.Drawing.Size(112, 21)
        Me.txtField3.TabIndex = 2
        Me.txtField3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField2a
        '
        Me.txtField2a.BackColor = System.Drawing.SystemColors.Info
        Me.txtField2a.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField2a.Location = New System.Drawing.Point(427, 114)
        Me.txtField2a.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField2a.MaxLength = 20
        Me.txtField2a.Name = "txtField2a"
        Me.txtField2a.Size = New System.Drawing.Size(112, 21)
        Me.txtField2a.TabIndex = 1
        Me.txtField2a.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField1
        '
        Me.txtField1.BackColor = System.Drawing.SystemColors.Info
        Me.txtField1.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtField1.Location = New System.Drawing.Point(427, 79)
        Me.txtField1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtField1.MaxLength = 20
        Me.txtField1.Name = "txtField1"
        Me.txtField1.Size = New System.Drawing.Size(112, 21)
        Me.txtField1.TabIndex = 0
        Me.txtField1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtVendorID
        '
        Me.txtVendorID.BackColor = System.Drawing.SystemColors.Window
        Me.txtVendorID.Enabled = False
        Me.txtVendorID.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.TEXTBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVendorID.Location = New System.Drawing.Point(78, 478)
        Me.txtVendorID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVendorID.MaxLength = 20
        Me.txtVendorID.Name = "txtVendorID"
        Me.txtVendorID.ReadOnly = True
        Me.txtVendorID.Size = New System.Drawing.Size(159, 21)
        Me.txtVendorID.TabIndex = 73
        '
        'chkCorrected
        '
        Me.chkCorrected.AutoSize = True
        Me.chkCorrected.BackColor = System.Drawing.Color.Transparent
        Me.chkCorrected.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.CHECKBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCorrected.Location = New System.Drawing.Point(341, 35)
        Me.chkCorrected.Margin = New System.Windows.Forms.Padding(4)
        Me.chkCorrected.Name = "chkCorrected"
        Me.chkCorrected.Size = New System.Drawing.Size(15, 14)
        Me.chkCorrected.TabIndex = 28
        Me.chkCorrected.UseVisualStyleBackColor = False
        '
        'chkVoid
        '
        Me.chkVoid.AutoSize = True
        Me.chkVoid.BackColor = System.Drawing.Color.Transparent
        Me.chkVoid.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.CHECKBOX, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVoid.Location = New System.Drawing.Point(262, 35)
        Me.chkVoid.Margin = New System.Windows.Forms.Padding(4)
        Me.chkVoid.Name = "chkVoid"
        Me.chkVoid.Size = New System.Drawing.Size(15, 14)
        Me.chkVoid.TabIndex = 27
        Me.chkVoid.UseVisualStyleBackColor = False
        '
        'Form_1099_R_26
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(850, 648)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font(Global.WindowsApplication_1099.My.Resources.Resources.DIALOG_FORM, 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_1099_R_26"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " 1099-R"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtField11 As System.Windows.Forms.TextBox
    Friend WithEvents cmbBoxNumber As System.Windows.Forms.ComboBox
    Friend WithEvents txtField10 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtField17_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField16_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField15_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField17_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtField16_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtField15_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtField14_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField13_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField12_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtField14_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtField13_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtField12_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtField9b As System.Windows.Forms.TextBox
    Friend WithEvents txtField9a As System.Windows.Forms.TextBox
    Friend WithEvents txtField8p As System.Windows.Forms.TextBox
    Friend WithEvents ActOk As C1.Win.C1Input.C1Button
    Friend WithEvents txtField8 As System.Windows.Forms.TextBox
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents txtField7a As System.Windows.Forms.TextBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtField6 As System.Windows.Forms.TextBox
    Friend WithEvents txtField5 As System.Windows.Forms.TextBox
    Friend WithEvents txtField4 As System.Windows.Forms.TextBox
    Friend WithEvents txtField3 As System.Windows.Forms.TextBox
    Friend WithEvents txtField2a As System.Windows.Forms.TextBox
    Friend WithEvents txtField1 As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorID As System.Windows.Forms.TextBox
    Friend WithEvents chkCorrected As System.Windows.Forms.CheckBox
    Friend WithEvents chkVoid As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents txtFieldDateOfPayment As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorState As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorZip As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorCity As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorRoom As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorStreet As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorName As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyState As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyZip As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyCity As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyRoom As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyStreet As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents txtVendorTIN As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyTIN As System.Windows.Forms.TextBox
    Friend WithEvents txtField7d As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
End Class
