Partial Class PR_Employee
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PR_Employee))
        Me.C1DockingTab1 = New C1.Win.C1Command.C1DockingTab
        Me.C1DockingTabPage1 = New C1.Win.C1Command.C1DockingTabPage
        Me.CheckBox30 = New System.Windows.Forms.CheckBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.cmbBoxNumber = New System.Windows.Forms.ComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.ComboBox16 = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.MaskedTextBox3 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox2 = New System.Windows.Forms.MaskedTextBox
        Me.ComboBox15 = New System.Windows.Forms.ComboBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.C1DockingTabPage2 = New C1.Win.C1Command.C1DockingTabPage
        Me.CheckBox31 = New System.Windows.Forms.CheckBox
        Me.CheckBox27 = New System.Windows.Forms.CheckBox
        Me.C1FlexGrid8 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.C1FlexGrid7 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.ComboBox12 = New System.Windows.Forms.ComboBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.ComboBox17 = New System.Windows.Forms.ComboBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox22 = New System.Windows.Forms.CheckBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.ComboBox11 = New System.Windows.Forms.ComboBox
        Me.ComboBox10 = New System.Windows.Forms.ComboBox
        Me.ComboBox9 = New System.Windows.Forms.ComboBox
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.ComboBox8 = New System.Windows.Forms.ComboBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.C1DockingTabPage3 = New C1.Win.C1Command.C1DockingTabPage
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.C1FlexGrid2 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.C1FlexGrid1 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.C1FlexGrid4 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.C1DockingTabPage4 = New C1.Win.C1Command.C1DockingTabPage
        Me.Label36 = New System.Windows.Forms.Label
        Me.C1FlexGrid6 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Label62 = New System.Windows.Forms.Label
        Me.C1DateEdit5 = New C1.Win.C1Input.C1DateEdit
        Me.C1FlexGrid5 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Label70 = New System.Windows.Forms.Label
        Me.ComboBox19 = New System.Windows.Forms.ComboBox
        Me.ComboBox18 = New System.Windows.Forms.ComboBox
        Me.CheckBox32 = New System.Windows.Forms.CheckBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.CheckBox28 = New System.Windows.Forms.CheckBox
        Me.C1DateEdit6 = New C1.Win.C1Input.C1DateEdit
        Me.CheckBox29 = New System.Windows.Forms.CheckBox
        Me.Label87 = New System.Windows.Forms.Label
        Me.C1DockingTabPage5 = New C1.Win.C1Command.C1DockingTabPage
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.C1FlexGrid10 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Label33 = New System.Windows.Forms.Label
        Me.C1FlexGrid9 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.C1FlexGrid3 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.C1DateEdit4 = New C1.Win.C1Input.C1DateEdit
        Me.C1DateEdit3 = New C1.Win.C1Input.C1DateEdit
        Me.C1DateEdit2 = New C1.Win.C1Input.C1DateEdit
        Me.c1DateEdit1 = New C1.Win.C1Input.C1DateEdit
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.CheckBox20 = New System.Windows.Forms.CheckBox
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.ComboBox14 = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.C1DockingTabPage6 = New C1.Win.C1Command.C1DockingTabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.CheckBox24 = New System.Windows.Forms.CheckBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.CheckBox26 = New System.Windows.Forms.CheckBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CheckBox25 = New System.Windows.Forms.CheckBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.CheckBox23 = New System.Windows.Forms.CheckBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.CheckBox21 = New System.Windows.Forms.CheckBox
        Me.ActCancel = New C1.Win.C1Input.C1Button
        Me.ActOk = New C1.Win.C1Input.C1Button
        Me.cmbState = New System.Windows.Forms.ComboBox
        Me.txtOwner = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtZip = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.txtStreet2 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtStreet1 = New System.Windows.Forms.TextBox
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtEMail = New System.Windows.Forms.TextBox
        Me.txtFederalID = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.txtID = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab1.SuspendLayout()
        Me.C1DockingTabPage1.SuspendLayout()
        Me.C1DockingTabPage2.SuspendLayout()
        CType(Me.C1FlexGrid8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage3.SuspendLayout()
        CType(Me.C1FlexGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage4.SuspendLayout()
        CType(Me.C1FlexGrid6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DateEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DateEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage5.SuspendLayout()
        CType(Me.C1FlexGrid10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DateEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DateEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1DateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage6.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'C1DockingTab1
        '
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage1)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage2)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage3)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage4)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage5)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage6)
        Me.C1DockingTab1.Location = New System.Drawing.Point(13, 15)
        Me.C1DockingTab1.Margin = New System.Windows.Forms.Padding(4)
        Me.C1DockingTab1.Name = "C1DockingTab1"
        Me.C1DockingTab1.SelectedIndex = 6
        Me.C1DockingTab1.Size = New System.Drawing.Size(704, 484)
        Me.C1DockingTab1.TabIndex = 0
        Me.C1DockingTab1.TabsSpacing = 5
        Me.C1DockingTab1.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2010
        Me.C1DockingTab1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1DockingTabPage1
        '
        Me.C1DockingTabPage1.Controls.Add(Me.CheckBox30)
        Me.C1DockingTabPage1.Controls.Add(Me.Label41)
        Me.C1DockingTabPage1.Controls.Add(Me.Label42)
        Me.C1DockingTabPage1.Controls.Add(Me.TextBox9)
        Me.C1DockingTabPage1.Controls.Add(Me.Label37)
        Me.C1DockingTabPage1.Controls.Add(Me.cmbBoxNumber)
        Me.C1DockingTabPage1.Controls.Add(Me.Label35)
        Me.C1DockingTabPage1.Controls.Add(Me.ComboBox16)
        Me.C1DockingTabPage1.Controls.Add(Me.Label32)
        Me.C1DockingTabPage1.Controls.Add(Me.MaskedTextBox3)
        Me.C1DockingTabPage1.Controls.Add(Me.MaskedTextBox1)
        Me.C1DockingTabPage1.Controls.Add(Me.MaskedTextBox2)
        Me.C1DockingTabPage1.Controls.Add(Me.ComboBox15)
        Me.C1DockingTabPage1.Controls.Add(Me.Label31)
        Me.C1DockingTabPage1.Controls.Add(Me.TextBox21)
        Me.C1DockingTabPage1.Controls.Add(Me.TextBox20)
        Me.C1DockingTabPage1.Controls.Add(Me.Label18)
        Me.C1DockingTabPage1.Controls.Add(Me.Label17)
        Me.C1DockingTabPage1.Controls.Add(Me.ComboBox4)
        Me.C1DockingTabPage1.Controls.Add(Me.ComboBox3)
        Me.C1DockingTabPage1.Controls.Add(Me.TextBox7)
        Me.C1DockingTabPage1.Controls.Add(Me.TextBox6)
        Me.C1DockingTabPage1.Controls.Add(Me.TextBox5)
        Me.C1DockingTabPage1.Controls.Add(Me.TextBox4)
        Me.C1DockingTabPage1.Controls.Add(Me.TextBox3)
        Me.C1DockingTabPage1.Controls.Add(Me.TextBox2)
        Me.C1DockingTabPage1.Controls.Add(Me.TextBox1)
        Me.C1DockingTabPage1.Controls.Add(Me.RadioButton2)
        Me.C1DockingTabPage1.Controls.Add(Me.RadioButton1)
        Me.C1DockingTabPage1.Controls.Add(Me.ComboBox2)
        Me.C1DockingTabPage1.Controls.Add(Me.ComboBox1)
        Me.C1DockingTabPage1.Controls.Add(Me.Label9)
        Me.C1DockingTabPage1.Controls.Add(Me.Label10)
        Me.C1DockingTabPage1.Controls.Add(Me.Label11)
        Me.C1DockingTabPage1.Controls.Add(Me.Label12)
        Me.C1DockingTabPage1.Controls.Add(Me.Label13)
        Me.C1DockingTabPage1.Controls.Add(Me.Label14)
        Me.C1DockingTabPage1.Controls.Add(Me.Label15)
        Me.C1DockingTabPage1.Controls.Add(Me.Label16)
        Me.C1DockingTabPage1.Location = New System.Drawing.Point(1, 25)
        Me.C1DockingTabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.C1DockingTabPage1.Name = "C1DockingTabPage1"
        Me.C1DockingTabPage1.Size = New System.Drawing.Size(702, 458)
        Me.C1DockingTabPage1.TabIndex = 0
        Me.C1DockingTabPage1.Text = " שם עובד "
        '
        'CheckBox30
        '
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox30.Location = New System.Drawing.Point(452, 322)
        Me.CheckBox30.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(192, 19)
        Me.CheckBox30.TabIndex = 118
        Me.CheckBox30.Text = "הגדרת קוד חשבונית להפחתה"
        Me.CheckBox30.UseVisualStyleBackColor = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(101, 202)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(99, 15)
        Me.Label41.TabIndex = 117
        Me.Label41.Text = "מספר תעודת זהות"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(82, 232)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(118, 15)
        Me.Label42.TabIndex = 116
        Me.Label42.Text = "דואר אלקטרוני"
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox9.Location = New System.Drawing.Point(210, 256)
        Me.TextBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox9.MaxLength = 50
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(477, 21)
        Me.TextBox9.TabIndex = 16
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Location = New System.Drawing.Point(154, 262)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(46, 15)
        Me.Label37.TabIndex = 108
        Me.Label37.Text = "בנק *"
        '
        'cmbBoxNumber
        '
        Me.cmbBoxNumber.BackColor = System.Drawing.SystemColors.Window
        Me.cmbBoxNumber.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBoxNumber.Enabled = False
        Me.cmbBoxNumber.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBoxNumber.FormattingEnabled = True
        Me.cmbBoxNumber.Location = New System.Drawing.Point(210, 78)
        Me.cmbBoxNumber.Name = "cmbBoxNumber"
        Me.cmbBoxNumber.Size = New System.Drawing.Size(87, 23)
        Me.cmbBoxNumber.TabIndex = 6
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(109, 81)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(91, 15)
        Me.Label35.TabIndex = 6
        Me.Label35.Text = "מספר עובד *"
        '
        'ComboBox16
        '
        Me.ComboBox16.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Location = New System.Drawing.Point(210, 374)
        Me.ComboBox16.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(197, 23)
        Me.ComboBox16.TabIndex = 20
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Location = New System.Drawing.Point(62, 382)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(138, 15)
        Me.Label32.TabIndex = 100
        Me.Label32.Text = "מחזור לעדכון עמלות *"
        '
        'MaskedTextBox3
        '
        Me.MaskedTextBox3.Location = New System.Drawing.Point(210, 285)
        Me.MaskedTextBox3.Mask = "900/000-0000000000"
        Me.MaskedTextBox3.Name = "MaskedTextBox3"
        Me.MaskedTextBox3.Size = New System.Drawing.Size(112, 21)
        Me.MaskedTextBox3.TabIndex = 17
        '
        'MaskedTextBox1
        '
        Me.MaskedTextBox1.Location = New System.Drawing.Point(210, 314)
        Me.MaskedTextBox1.Mask = "999-000000"
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.Size = New System.Drawing.Size(116, 21)
        Me.MaskedTextBox1.TabIndex = 18
        '
        'MaskedTextBox2
        '
        Me.MaskedTextBox2.Location = New System.Drawing.Point(562, 227)
        Me.MaskedTextBox2.Mask = "999999999"
        Me.MaskedTextBox2.Name = "MaskedTextBox2"
        Me.MaskedTextBox2.Size = New System.Drawing.Size(125, 21)
        Me.MaskedTextBox2.TabIndex = 15
        '
        'ComboBox15
        '
        Me.ComboBox15.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Location = New System.Drawing.Point(210, 109)
        Me.ComboBox15.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(307, 23)
        Me.ComboBox15.TabIndex = 7
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(75, 112)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(125, 15)
        Me.Label31.TabIndex = 95
        Me.Label31.Text = "סוג עובד PR *"
        '
        'TextBox21
        '
        Me.TextBox21.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox21.Location = New System.Drawing.Point(644, 407)
        Me.TextBox21.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox21.MaxLength = 2
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(43, 21)
        Me.TextBox21.TabIndex = 23
        Me.TextBox21.Text = "0"
        '
        'TextBox20
        '
        Me.TextBox20.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox20.Location = New System.Drawing.Point(644, 374)
        Me.TextBox20.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox20.MaxLength = 2
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(43, 21)
        Me.TextBox20.TabIndex = 22
        Me.TextBox20.Text = "0"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(463, 410)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(151, 15)
        Me.Label18.TabIndex = 92
        Me.Label18.Text = "טבלת חברה מפינת ידע"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(449, 376)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(165, 15)
        Me.Label17.TabIndex = 91
        Me.Label17.Text = "טבלת עובד מפינת ידע"
        '
        'ComboBox4
        '
        Me.ComboBox4.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(210, 405)
        Me.ComboBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(197, 23)
        Me.ComboBox4.TabIndex = 21
        '
        'ComboBox3
        '
        Me.ComboBox3.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(210, 343)
        Me.ComboBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(197, 23)
        Me.ComboBox3.TabIndex = 19
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox7.Location = New System.Drawing.Point(210, 227)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox7.MaxLength = 30
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(256, 21)
        Me.TextBox7.TabIndex = 13
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox6.Location = New System.Drawing.Point(210, 198)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox6.MaxLength = 50
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(477, 21)
        Me.TextBox6.TabIndex = 12
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox5.Location = New System.Drawing.Point(210, 169)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox5.MaxLength = 50
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(477, 21)
        Me.TextBox5.TabIndex = 11
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox4.Location = New System.Drawing.Point(492, 140)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox4.MaxLength = 50
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(195, 21)
        Me.TextBox4.TabIndex = 10
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.Location = New System.Drawing.Point(435, 140)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox3.MaxLength = 1
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(49, 21)
        Me.TextBox3.TabIndex = 9
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.Location = New System.Drawing.Point(210, 140)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.MaxLength = 30
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(217, 21)
        Me.TextBox2.TabIndex = 8
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Location = New System.Drawing.Point(210, 18)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.MaxLength = 15
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(123, 21)
        Me.TextBox1.TabIndex = 0
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton2.Location = New System.Drawing.Point(562, 22)
        Me.RadioButton2.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(67, 19)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.Text = "חיילית"
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton1.Location = New System.Drawing.Point(475, 22)
        Me.RadioButton1.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(53, 19)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.Text = "חייל"
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'ComboBox2
        '
        Me.ComboBox2.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(210, 47)
        Me.ComboBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(123, 23)
        Me.ComboBox2.TabIndex = 3
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(474, 225)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(80, 23)
        Me.ComboBox1.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(76, 412)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(124, 15)
        Me.Label9.TabIndex = 71
        Me.Label9.Text = "קבוצת עובדי PR *"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(131, 352)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 15)
        Me.Label10.TabIndex = 69
        Me.Label10.Text = "תכנית מס'"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(106, 292)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 15)
        Me.Label11.TabIndex = 65
        Me.Label11.Text = "מספר חשבונית"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(62, 322)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(138, 15)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "מספר חשבון בנק *"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(101, 172)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(99, 15)
        Me.Label13.TabIndex = 54
        Me.Label13.Text = "כתובת עובד PR"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(103, 22)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(97, 15)
        Me.Label14.TabIndex = 59
        Me.Label14.Text = "מספר אישי *"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(164, 52)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(36, 15)
        Me.Label15.TabIndex = 63
        Me.Label15.Text = "בעל *"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(15, 142)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(185, 15)
        Me.Label16.TabIndex = 60
        Me.Label16.Text = "שם קרקע הכנסה (עובד PR) *"
        '
        'C1DockingTabPage2
        '
        Me.C1DockingTabPage2.Controls.Add(Me.CheckBox31)
        Me.C1DockingTabPage2.Controls.Add(Me.CheckBox27)
        Me.C1DockingTabPage2.Controls.Add(Me.C1FlexGrid8)
        Me.C1DockingTabPage2.Controls.Add(Me.C1FlexGrid7)
        Me.C1DockingTabPage2.Controls.Add(Me.ComboBox12)
        Me.C1DockingTabPage2.Controls.Add(Me.Label53)
        Me.C1DockingTabPage2.Controls.Add(Me.ComboBox17)
        Me.C1DockingTabPage2.Controls.Add(Me.Label44)
        Me.C1DockingTabPage2.Controls.Add(Me.TextBox16)
        Me.C1DockingTabPage2.Controls.Add(Me.Label43)
        Me.C1DockingTabPage2.Controls.Add(Me.TextBox10)
        Me.C1DockingTabPage2.Controls.Add(Me.CheckBox15)
        Me.C1DockingTabPage2.Controls.Add(Me.CheckBox14)
        Me.C1DockingTabPage2.Controls.Add(Me.CheckBox6)
        Me.C1DockingTabPage2.Controls.Add(Me.CheckBox22)
        Me.C1DockingTabPage2.Controls.Add(Me.Label23)
        Me.C1DockingTabPage2.Controls.Add(Me.TextBox13)
        Me.C1DockingTabPage2.Controls.Add(Me.Label22)
        Me.C1DockingTabPage2.Controls.Add(Me.Label21)
        Me.C1DockingTabPage2.Controls.Add(Me.Label20)
        Me.C1DockingTabPage2.Controls.Add(Me.Label19)
        Me.C1DockingTabPage2.Controls.Add(Me.ComboBox11)
        Me.C1DockingTabPage2.Controls.Add(Me.ComboBox10)
        Me.C1DockingTabPage2.Controls.Add(Me.ComboBox9)
        Me.C1DockingTabPage2.Controls.Add(Me.ComboBox7)
        Me.C1DockingTabPage2.Controls.Add(Me.ComboBox8)
        Me.C1DockingTabPage2.Controls.Add(Me.TextBox12)
        Me.C1DockingTabPage2.Controls.Add(Me.ComboBox6)
        Me.C1DockingTabPage2.Controls.Add(Me.ComboBox5)
        Me.C1DockingTabPage2.Controls.Add(Me.TextBox11)
        Me.C1DockingTabPage2.Controls.Add(Me.CheckBox1)
        Me.C1DockingTabPage2.Controls.Add(Me.CheckBox13)
        Me.C1DockingTabPage2.Controls.Add(Me.CheckBox12)
        Me.C1DockingTabPage2.Controls.Add(Me.CheckBox11)
        Me.C1DockingTabPage2.Controls.Add(Me.CheckBox10)
        Me.C1DockingTabPage2.Controls.Add(Me.CheckBox9)
        Me.C1DockingTabPage2.Controls.Add(Me.CheckBox8)
        Me.C1DockingTabPage2.Controls.Add(Me.CheckBox7)
        Me.C1DockingTabPage2.Controls.Add(Me.CheckBox5)
        Me.C1DockingTabPage2.Controls.Add(Me.CheckBox4)
        Me.C1DockingTabPage2.Controls.Add(Me.CheckBox3)
        Me.C1DockingTabPage2.Controls.Add(Me.CheckBox2)
        Me.C1DockingTabPage2.Location = New System.Drawing.Point(1, 25)
        Me.C1DockingTabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.C1DockingTabPage2.Name = "C1DockingTabPage2"
        Me.C1DockingTabPage2.Size = New System.Drawing.Size(702, 458)
        Me.C1DockingTabPage2.TabIndex = 1
        Me.C1DockingTabPage2.Text = "פרטים 1"
        '
        'CheckBox31
        '
        Me.CheckBox31.AutoSize = True
        Me.CheckBox31.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox31.Location = New System.Drawing.Point(27, 299)
        Me.CheckBox31.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(87, 19)
        Me.CheckBox31.TabIndex = 251
        Me.CheckBox31.Text = "% אלתר *"
        Me.CheckBox31.UseVisualStyleBackColor = False
        '
        'CheckBox27
        '
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox27.Location = New System.Drawing.Point(27, 268)
        Me.CheckBox27.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(252, 19)
        Me.CheckBox27.TabIndex = 250
        Me.CheckBox27.Text = "סוג חישוב דמי טיסות לדוח גמל והשתלמות"
        Me.CheckBox27.UseVisualStyleBackColor = False
        Me.CheckBox27.Visible = False
        '
        'C1FlexGrid8
        '
        Me.C1FlexGrid8.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid8.AutoResize = True
        Me.C1FlexGrid8.BackColor = System.Drawing.Color.Silver
        Me.C1FlexGrid8.ColumnInfo = "1,1,0,0,0,85,Columns:"
        Me.C1FlexGrid8.ExtendLastCol = True
        Me.C1FlexGrid8.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.C1FlexGrid8.Location = New System.Drawing.Point(364, 359)
        Me.C1FlexGrid8.Name = "C1FlexGrid8"
        Me.C1FlexGrid8.Rows.Count = 1
        Me.C1FlexGrid8.Rows.DefaultSize = 20
        Me.C1FlexGrid8.Rows.Fixed = 0
        Me.C1FlexGrid8.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid8.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.C1FlexGrid8.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.C1FlexGrid8.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.C1FlexGrid8.Size = New System.Drawing.Size(146, 24)
        Me.C1FlexGrid8.StyleInfo = resources.GetString("C1FlexGrid8.StyleInfo")
        Me.C1FlexGrid8.TabIndex = 249
        Me.C1FlexGrid8.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'C1FlexGrid7
        '
        Me.C1FlexGrid7.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid7.AutoResize = True
        Me.C1FlexGrid7.BackColor = System.Drawing.Color.Silver
        Me.C1FlexGrid7.ColumnInfo = "1,1,0,0,0,85,Columns:"
        Me.C1FlexGrid7.ExtendLastCol = True
        Me.C1FlexGrid7.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.C1FlexGrid7.Location = New System.Drawing.Point(364, 331)
        Me.C1FlexGrid7.Name = "C1FlexGrid7"
        Me.C1FlexGrid7.Rows.Count = 1
        Me.C1FlexGrid7.Rows.DefaultSize = 20
        Me.C1FlexGrid7.Rows.Fixed = 0
        Me.C1FlexGrid7.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid7.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.C1FlexGrid7.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.C1FlexGrid7.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.C1FlexGrid7.Size = New System.Drawing.Size(146, 24)
        Me.C1FlexGrid7.StyleInfo = resources.GetString("C1FlexGrid7.StyleInfo")
        Me.C1FlexGrid7.TabIndex = 248
        Me.C1FlexGrid7.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'ComboBox12
        '
        Me.ComboBox12.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Location = New System.Drawing.Point(365, 283)
        Me.ComboBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(79, 23)
        Me.ComboBox12.TabIndex = 241
        Me.ComboBox12.Visible = False
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Location = New System.Drawing.Point(459, 282)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(16, 15)
        Me.Label53.TabIndex = 240
        Me.Label53.Text = "%"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label53.Visible = False
        '
        'ComboBox17
        '
        Me.ComboBox17.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox17.FormattingEnabled = True
        Me.ComboBox17.Location = New System.Drawing.Point(459, 191)
        Me.ComboBox17.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(96, 23)
        Me.ComboBox17.TabIndex = 17
        Me.ComboBox17.Visible = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Location = New System.Drawing.Point(459, 216)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(16, 15)
        Me.Label44.TabIndex = 116
        Me.Label44.Text = "%"
        Me.Label44.Visible = False
        '
        'TextBox16
        '
        Me.TextBox16.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox16.Location = New System.Drawing.Point(459, 235)
        Me.TextBox16.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox16.MaxLength = 20
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(127, 21)
        Me.TextBox16.TabIndex = 115
        Me.TextBox16.Visible = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Location = New System.Drawing.Point(459, 172)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(16, 15)
        Me.Label43.TabIndex = 114
        Me.Label43.Text = "%"
        Me.Label43.Visible = False
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox10.Location = New System.Drawing.Point(458, 193)
        Me.TextBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox10.MaxLength = 20
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(127, 21)
        Me.TextBox10.TabIndex = 18
        Me.TextBox10.Visible = False
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox15.ForeColor = System.Drawing.Color.Red
        Me.CheckBox15.Location = New System.Drawing.Point(216, 361)
        Me.CheckBox15.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(68, 19)
        Me.CheckBox15.TabIndex = 112
        Me.CheckBox15.Text = "בקרת עו""ש"
        Me.CheckBox15.UseVisualStyleBackColor = False
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox14.ForeColor = System.Drawing.Color.Red
        Me.CheckBox14.Location = New System.Drawing.Point(216, 330)
        Me.CheckBox14.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(68, 19)
        Me.CheckBox14.TabIndex = 111
        Me.CheckBox14.Text = "בקרת עו""ש"
        Me.CheckBox14.UseVisualStyleBackColor = False
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox6.ForeColor = System.Drawing.Color.Red
        Me.CheckBox6.Location = New System.Drawing.Point(216, 175)
        Me.CheckBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(68, 19)
        Me.CheckBox6.TabIndex = 7
        Me.CheckBox6.Text = "בקרת עו""ש"
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox22.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox22.ForeColor = System.Drawing.Color.Red
        Me.CheckBox22.Location = New System.Drawing.Point(27, 20)
        Me.CheckBox22.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBox22.Size = New System.Drawing.Size(210, 19)
        Me.CheckBox22.TabIndex = 0
        Me.CheckBox22.Text = "סוג התשלום המנוכה הוא בשכר "
        Me.CheckBox22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox22.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(319, 396)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(36, 15)
        Me.Label23.TabIndex = 96
        Me.Label23.Text = "REM *"
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox13.Location = New System.Drawing.Point(364, 393)
        Me.TextBox13.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox13.MaxLength = 20
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(79, 21)
        Me.TextBox13.TabIndex = 95
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(361, 310)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(39, 15)
        Me.Label22.TabIndex = 94
        Me.Label22.Text = "לקוח"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(458, 10)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(165, 15)
        Me.Label21.TabIndex = 93
        Me.Label21.Text = "בקרת סכום יקפא חודשית"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(458, 94)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(151, 15)
        Me.Label20.TabIndex = 92
        Me.Label20.Text = "טבלת חברה מפינת ידע"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(362, 163)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(38, 15)
        Me.Label19.TabIndex = 91
        Me.Label19.Text = "עובד *"
        '
        'ComboBox11
        '
        Me.ComboBox11.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Location = New System.Drawing.Point(365, 215)
        Me.ComboBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(79, 23)
        Me.ComboBox11.TabIndex = 88
        '
        'ComboBox10
        '
        Me.ComboBox10.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Location = New System.Drawing.Point(365, 248)
        Me.ComboBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(79, 23)
        Me.ComboBox10.TabIndex = 87
        '
        'ComboBox9
        '
        Me.ComboBox9.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Location = New System.Drawing.Point(365, 182)
        Me.ComboBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(79, 23)
        Me.ComboBox9.TabIndex = 16
        '
        'ComboBox7
        '
        Me.ComboBox7.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(458, 145)
        Me.ComboBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(219, 23)
        Me.ComboBox7.TabIndex = 15
        '
        'ComboBox8
        '
        Me.ComboBox8.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Location = New System.Drawing.Point(618, 115)
        Me.ComboBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(59, 23)
        Me.ComboBox8.TabIndex = 14
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox12.Location = New System.Drawing.Point(458, 116)
        Me.TextBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox12.MaxLength = 20
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(148, 21)
        Me.TextBox12.TabIndex = 13
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox6
        '
        Me.ComboBox6.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(458, 61)
        Me.ComboBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(219, 23)
        Me.ComboBox6.TabIndex = 12
        '
        'ComboBox5
        '
        Me.ComboBox5.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(618, 30)
        Me.ComboBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(59, 23)
        Me.ComboBox5.TabIndex = 11
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox11.Location = New System.Drawing.Point(458, 32)
        Me.TextBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox11.MaxLength = 20
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(148, 21)
        Me.TextBox11.TabIndex = 10
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Location = New System.Drawing.Point(27, 423)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(201, 19)
        Me.CheckBox1.TabIndex = 68
        Me.CheckBox1.Text = "לא לעדכן שורת ניכוי תרומה לשכר "
        Me.CheckBox1.UseVisualStyleBackColor = False
        Me.CheckBox1.Visible = False
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox13.Checked = True
        Me.CheckBox13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox13.Location = New System.Drawing.Point(27, 392)
        Me.CheckBox13.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(157, 19)
        Me.CheckBox13.TabIndex = 67
        Me.CheckBox13.Text = "גימל / השתלמות לפני 96*"
        Me.CheckBox13.UseVisualStyleBackColor = False
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox12.Location = New System.Drawing.Point(27, 361)
        Me.CheckBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(125, 19)
        Me.CheckBox12.TabIndex = 66
        Me.CheckBox12.Text = "כיסוי פוליסה / פנסיה"
        Me.CheckBox12.UseVisualStyleBackColor = False
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox11.Location = New System.Drawing.Point(27, 330)
        Me.CheckBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(92, 19)
        Me.CheckBox11.TabIndex = 65
        Me.CheckBox11.Text = "כיסוי פוליסה"
        Me.CheckBox11.UseVisualStyleBackColor = False
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox10.Checked = True
        Me.CheckBox10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox10.Location = New System.Drawing.Point(27, 206)
        Me.CheckBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(141, 19)
        Me.CheckBox10.TabIndex = 8
        Me.CheckBox10.Text = "פנסיה / ב.מרכזית"
        Me.CheckBox10.UseVisualStyleBackColor = False
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox9.Checked = True
        Me.CheckBox9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox9.Location = New System.Drawing.Point(27, 237)
        Me.CheckBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(110, 19)
        Me.CheckBox9.TabIndex = 9
        Me.CheckBox9.Text = "פנסיה / מ.תעש"
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox8.Checked = True
        Me.CheckBox8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox8.Location = New System.Drawing.Point(27, 175)
        Me.CheckBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(122, 19)
        Me.CheckBox8.TabIndex = 6
        Me.CheckBox8.Text = "קרן מיוחדת אקדמי"
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox7.Checked = True
        Me.CheckBox7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox7.Location = New System.Drawing.Point(27, 144)
        Me.CheckBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(155, 19)
        Me.CheckBox7.TabIndex = 5
        Me.CheckBox7.Text = "קרן השתלמות אקדמי"
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox5.ForeColor = System.Drawing.Color.Red
        Me.CheckBox5.Location = New System.Drawing.Point(216, 51)
        Me.CheckBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(68, 19)
        Me.CheckBox5.TabIndex = 1
        Me.CheckBox5.Text = "בקרת עו""ש"
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox4.Checked = True
        Me.CheckBox4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox4.Location = New System.Drawing.Point(27, 113)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(144, 19)
        Me.CheckBox4.TabIndex = 4
        Me.CheckBox4.Text = "קרן פנסיה אקדמי"
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Location = New System.Drawing.Point(27, 82)
        Me.CheckBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(172, 19)
        Me.CheckBox3.TabIndex = 3
        Me.CheckBox3.Text = "קרן ביטוח מנהלים אקדמי"
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(27, 51)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(136, 19)
        Me.CheckBox2.TabIndex = 2
        Me.CheckBox2.Text = "ביטוח מנהלים אקדמי"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'C1DockingTabPage3
        '
        Me.C1DockingTabPage3.Controls.Add(Me.Label40)
        Me.C1DockingTabPage3.Controls.Add(Me.Label39)
        Me.C1DockingTabPage3.Controls.Add(Me.Label38)
        Me.C1DockingTabPage3.Controls.Add(Me.C1FlexGrid2)
        Me.C1DockingTabPage3.Controls.Add(Me.C1FlexGrid1)
        Me.C1DockingTabPage3.Controls.Add(Me.C1FlexGrid4)
        Me.C1DockingTabPage3.Location = New System.Drawing.Point(1, 25)
        Me.C1DockingTabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.C1DockingTabPage3.Name = "C1DockingTabPage3"
        Me.C1DockingTabPage3.Size = New System.Drawing.Size(702, 458)
        Me.C1DockingTabPage3.TabIndex = 2
        Me.C1DockingTabPage3.Text = "דוחות PR"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(4, 293)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(173, 15)
        Me.Label40.TabIndex = 208
        Me.Label40.Text = "משימות לפני הפקת חשבונית"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(4, 160)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(139, 15)
        Me.Label39.TabIndex = 207
        Me.Label39.Text = "תיאור שורות חשבונית"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(4, 12)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(86, 15)
        Me.Label38.TabIndex = 206
        Me.Label38.Text = "הגרלות דוח"
        '
        'C1FlexGrid2
        '
        Me.C1FlexGrid2.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.Rows
        Me.C1FlexGrid2.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid2.AutoGenerateColumns = False
        Me.C1FlexGrid2.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid2.ColumnInfo = resources.GetString("C1FlexGrid2.ColumnInfo")
        Me.C1FlexGrid2.ExtendLastCol = True
        Me.C1FlexGrid2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.C1FlexGrid2.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.C1FlexGrid2.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcrossOut
        Me.C1FlexGrid2.Location = New System.Drawing.Point(4, 312)
        Me.C1FlexGrid2.Margin = New System.Windows.Forms.Padding(4)
        Me.C1FlexGrid2.Name = "C1FlexGrid2"
        Me.C1FlexGrid2.Rows.Count = 2
        Me.C1FlexGrid2.Rows.DefaultSize = 20
        Me.C1FlexGrid2.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.C1FlexGrid2.Size = New System.Drawing.Size(688, 132)
        Me.C1FlexGrid2.StyleInfo = resources.GetString("C1FlexGrid2.StyleInfo")
        Me.C1FlexGrid2.TabIndex = 205
        Me.C1FlexGrid2.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'C1FlexGrid1
        '
        Me.C1FlexGrid1.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.Rows
        Me.C1FlexGrid1.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid1.AutoGenerateColumns = False
        Me.C1FlexGrid1.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid1.ColumnInfo = resources.GetString("C1FlexGrid1.ColumnInfo")
        Me.C1FlexGrid1.ExtendLastCol = True
        Me.C1FlexGrid1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.C1FlexGrid1.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.C1FlexGrid1.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcrossOut
        Me.C1FlexGrid1.Location = New System.Drawing.Point(4, 179)
        Me.C1FlexGrid1.Margin = New System.Windows.Forms.Padding(4)
        Me.C1FlexGrid1.Name = "C1FlexGrid1"
        Me.C1FlexGrid1.Rows.Count = 2
        Me.C1FlexGrid1.Rows.DefaultSize = 20
        Me.C1FlexGrid1.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.C1FlexGrid1.Size = New System.Drawing.Size(486, 101)
        Me.C1FlexGrid1.StyleInfo = resources.GetString("C1FlexGrid1.StyleInfo")
        Me.C1FlexGrid1.TabIndex = 200
        Me.C1FlexGrid1.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'C1FlexGrid4
        '
        Me.C1FlexGrid4.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.Rows
        Me.C1FlexGrid4.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid4.AutoGenerateColumns = False
        Me.C1FlexGrid4.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid4.ColumnInfo = resources.GetString("C1FlexGrid4.ColumnInfo")
        Me.C1FlexGrid4.ExtendLastCol = True
        Me.C1FlexGrid4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.C1FlexGrid4.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.C1FlexGrid4.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcrossOut
        Me.C1FlexGrid4.Location = New System.Drawing.Point(4, 31)
        Me.C1FlexGrid4.Margin = New System.Windows.Forms.Padding(4)
        Me.C1FlexGrid4.Name = "C1FlexGrid4"
        Me.C1FlexGrid4.Rows.Count = 2
        Me.C1FlexGrid4.Rows.DefaultSize = 20
        Me.C1FlexGrid4.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.C1FlexGrid4.Size = New System.Drawing.Size(688, 116)
        Me.C1FlexGrid4.StyleInfo = resources.GetString("C1FlexGrid4.StyleInfo")
        Me.C1FlexGrid4.TabIndex = 197
        Me.C1FlexGrid4.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'C1DockingTabPage4
        '
        Me.C1DockingTabPage4.Controls.Add(Me.Label36)
        Me.C1DockingTabPage4.Controls.Add(Me.C1FlexGrid6)
        Me.C1DockingTabPage4.Controls.Add(Me.Label62)
        Me.C1DockingTabPage4.Controls.Add(Me.C1DateEdit5)
        Me.C1DockingTabPage4.Controls.Add(Me.C1FlexGrid5)
        Me.C1DockingTabPage4.Controls.Add(Me.Label70)
        Me.C1DockingTabPage4.Controls.Add(Me.ComboBox19)
        Me.C1DockingTabPage4.Controls.Add(Me.ComboBox18)
        Me.C1DockingTabPage4.Controls.Add(Me.CheckBox32)
        Me.C1DockingTabPage4.Controls.Add(Me.Label74)
        Me.C1DockingTabPage4.Controls.Add(Me.CheckBox28)
        Me.C1DockingTabPage4.Controls.Add(Me.C1DateEdit6)
        Me.C1DockingTabPage4.Controls.Add(Me.CheckBox29)
        Me.C1DockingTabPage4.Controls.Add(Me.Label87)
        Me.C1DockingTabPage4.Location = New System.Drawing.Point(1, 25)
        Me.C1DockingTabPage4.Margin = New System.Windows.Forms.Padding(4)
        Me.C1DockingTabPage4.Name = "C1DockingTabPage4"
        Me.C1DockingTabPage4.Size = New System.Drawing.Size(702, 458)
        Me.C1DockingTabPage4.TabIndex = 3
        Me.C1DockingTabPage4.Text = "TROS PR"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(3, 253)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(108, 24)
        Me.Label36.TabIndex = 261
        Me.Label36.Text = "כמות בשפיות"
        '
        'C1FlexGrid6
        '
        Me.C1FlexGrid6.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid6.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid6.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGrid6.AutoGenerateColumns = False
        Me.C1FlexGrid6.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid6.ColumnInfo = resources.GetString("C1FlexGrid6.ColumnInfo")
        Me.C1FlexGrid6.ExtendLastCol = True
        Me.C1FlexGrid6.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.C1FlexGrid6.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.C1FlexGrid6.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None
        Me.C1FlexGrid6.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcrossOut
        Me.C1FlexGrid6.Location = New System.Drawing.Point(4, 281)
        Me.C1FlexGrid6.Margin = New System.Windows.Forms.Padding(4)
        Me.C1FlexGrid6.Name = "C1FlexGrid6"
        Me.C1FlexGrid6.Rows.Count = 7
        Me.C1FlexGrid6.Rows.DefaultSize = 20
        Me.C1FlexGrid6.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.C1FlexGrid6.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.C1FlexGrid6.Size = New System.Drawing.Size(486, 144)
        Me.C1FlexGrid6.StyleInfo = resources.GetString("C1FlexGrid6.StyleInfo")
        Me.C1FlexGrid6.TabIndex = 260
        Me.C1FlexGrid6.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(3, 38)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(97, 24)
        Me.Label62.TabIndex = 0
        Me.Label62.Text = "הכנסה אחרת"
        '
        'C1DateEdit5
        '
        Me.C1DateEdit5.Calendar.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DateEdit5.EmptyAsNull = True
        Me.C1DateEdit5.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DateEdit5.Location = New System.Drawing.Point(251, 40)
        Me.C1DateEdit5.Name = "C1DateEdit5"
        Me.C1DateEdit5.Size = New System.Drawing.Size(150, 20)
        Me.C1DateEdit5.TabIndex = 256
        Me.C1DateEdit5.Tag = Nothing
        Me.C1DateEdit5.VisualStyle = C1.Win.C1Input.VisualStyle.System
        '
        'C1FlexGrid5
        '
        Me.C1FlexGrid5.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid5.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid5.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGrid5.AutoGenerateColumns = False
        Me.C1FlexGrid5.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid5.ColumnInfo = resources.GetString("C1FlexGrid5.ColumnInfo")
        Me.C1FlexGrid5.ExtendLastCol = True
        Me.C1FlexGrid5.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.C1FlexGrid5.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.C1FlexGrid5.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None
        Me.C1FlexGrid5.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcrossOut
        Me.C1FlexGrid5.Location = New System.Drawing.Point(7, 68)
        Me.C1FlexGrid5.Margin = New System.Windows.Forms.Padding(4)
        Me.C1FlexGrid5.Name = "C1FlexGrid5"
        Me.C1FlexGrid5.Rows.Count = 7
        Me.C1FlexGrid5.Rows.DefaultSize = 20
        Me.C1FlexGrid5.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.C1FlexGrid5.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.C1FlexGrid5.Size = New System.Drawing.Size(483, 144)
        Me.C1FlexGrid5.StyleInfo = resources.GetString("C1FlexGrid5.StyleInfo")
        Me.C1FlexGrid5.TabIndex = 259
        Me.C1FlexGrid5.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Location = New System.Drawing.Point(121, 43)
        Me.Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(107, 15)
        Me.Label70.TabIndex = 255
        Me.Label70.Text = "טוב לשנת המס"
        '
        'ComboBox19
        '
        Me.ComboBox19.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox19.FormattingEnabled = True
        Me.ComboBox19.Location = New System.Drawing.Point(508, 68)
        Me.ComboBox19.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(190, 23)
        Me.ComboBox19.TabIndex = 258
        '
        'ComboBox18
        '
        Me.ComboBox18.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox18.FormattingEnabled = True
        Me.ComboBox18.Location = New System.Drawing.Point(508, 281)
        Me.ComboBox18.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(190, 23)
        Me.ComboBox18.TabIndex = 256
        '
        'CheckBox32
        '
        Me.CheckBox32.AutoSize = True
        Me.CheckBox32.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox32.Location = New System.Drawing.Point(17, 433)
        Me.CheckBox32.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(354, 19)
        Me.CheckBox32.TabIndex = 223
        Me.CheckBox32.Text = "לקוח לא אקדמי ולא דורש דוחות לתשלומים מרצון ומצרכים"
        Me.CheckBox32.UseVisualStyleBackColor = False
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label74.Location = New System.Drawing.Point(472, 14)
        Me.Label74.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(18, 17)
        Me.Label74.TabIndex = 254
        Me.Label74.Text = "1"
        '
        'CheckBox28
        '
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox28.Location = New System.Drawing.Point(17, 220)
        Me.CheckBox28.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(378, 19)
        Me.CheckBox28.TabIndex = 223
        Me.CheckBox28.Text = "לקוח לא אקדמי אך דורש דוחות לתשלומים מרצון ומצרכים"
        Me.CheckBox28.UseVisualStyleBackColor = False
        '
        'C1DateEdit6
        '
        Me.C1DateEdit6.Calendar.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DateEdit6.EmptyAsNull = True
        Me.C1DateEdit6.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DateEdit6.Location = New System.Drawing.Point(251, 255)
        Me.C1DateEdit6.Name = "C1DateEdit6"
        Me.C1DateEdit6.Size = New System.Drawing.Size(150, 20)
        Me.C1DateEdit6.TabIndex = 244
        Me.C1DateEdit6.Tag = Nothing
        Me.C1DateEdit6.VisualStyle = C1.Win.C1Input.VisualStyle.System
        '
        'CheckBox29
        '
        Me.CheckBox29.AutoSize = True
        Me.CheckBox29.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox29.Enabled = False
        Me.CheckBox29.Location = New System.Drawing.Point(17, 13)
        Me.CheckBox29.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(319, 19)
        Me.CheckBox29.TabIndex = 212
        Me.CheckBox29.Text = "PR - חקיקה אוטומטית לעובדת"
        Me.CheckBox29.UseVisualStyleBackColor = False
        Me.CheckBox29.Visible = False
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.BackColor = System.Drawing.Color.Transparent
        Me.Label87.Location = New System.Drawing.Point(121, 258)
        Me.Label87.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(107, 15)
        Me.Label87.TabIndex = 243
        Me.Label87.Text = "טוב לשנת המס"
        '
        'C1DockingTabPage5
        '
        Me.C1DockingTabPage5.Controls.Add(Me.Label54)
        Me.C1DockingTabPage5.Controls.Add(Me.Label34)
        Me.C1DockingTabPage5.Controls.Add(Me.C1FlexGrid10)
        Me.C1DockingTabPage5.Controls.Add(Me.Label33)
        Me.C1DockingTabPage5.Controls.Add(Me.C1FlexGrid9)
        Me.C1DockingTabPage5.Controls.Add(Me.C1FlexGrid3)
        Me.C1DockingTabPage5.Controls.Add(Me.C1DateEdit4)
        Me.C1DockingTabPage5.Controls.Add(Me.C1DateEdit3)
        Me.C1DockingTabPage5.Controls.Add(Me.C1DateEdit2)
        Me.C1DockingTabPage5.Controls.Add(Me.c1DateEdit1)
        Me.C1DockingTabPage5.Controls.Add(Me.TextBox15)
        Me.C1DockingTabPage5.Controls.Add(Me.Label30)
        Me.C1DockingTabPage5.Controls.Add(Me.CheckBox20)
        Me.C1DockingTabPage5.Controls.Add(Me.CheckBox19)
        Me.C1DockingTabPage5.Controls.Add(Me.CheckBox18)
        Me.C1DockingTabPage5.Controls.Add(Me.CheckBox17)
        Me.C1DockingTabPage5.Controls.Add(Me.CheckBox16)
        Me.C1DockingTabPage5.Controls.Add(Me.Label29)
        Me.C1DockingTabPage5.Controls.Add(Me.ComboBox14)
        Me.C1DockingTabPage5.Controls.Add(Me.Label28)
        Me.C1DockingTabPage5.Controls.Add(Me.Label27)
        Me.C1DockingTabPage5.Controls.Add(Me.Label26)
        Me.C1DockingTabPage5.Controls.Add(Me.Label25)
        Me.C1DockingTabPage5.Controls.Add(Me.Label24)
        Me.C1DockingTabPage5.Location = New System.Drawing.Point(1, 25)
        Me.C1DockingTabPage5.Margin = New System.Windows.Forms.Padding(4)
        Me.C1DockingTabPage5.Name = "C1DockingTabPage5"
        Me.C1DockingTabPage5.Size = New System.Drawing.Size(702, 458)
        Me.C1DockingTabPage5.TabIndex = 4
        Me.C1DockingTabPage5.Text = "פרטים 2"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Location = New System.Drawing.Point(449, 185)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(90, 15)
        Me.Label54.TabIndex = 242
        Me.Label54.Text = "הלקוח מורשה"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Location = New System.Drawing.Point(449, 154)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(90, 15)
        Me.Label34.TabIndex = 241
        Me.Label34.Text = "תוקף(הרשאה עד)"
        '
        'C1FlexGrid10
        '
        Me.C1FlexGrid10.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid10.AutoResize = True
        Me.C1FlexGrid10.BackColor = System.Drawing.Color.Silver
        Me.C1FlexGrid10.ColumnInfo = "1,1,0,0,0,85,Columns:"
        Me.C1FlexGrid10.ExtendLastCol = True
        Me.C1FlexGrid10.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.C1FlexGrid10.Location = New System.Drawing.Point(546, 179)
        Me.C1FlexGrid10.Name = "C1FlexGrid10"
        Me.C1FlexGrid10.Rows.Count = 1
        Me.C1FlexGrid10.Rows.DefaultSize = 20
        Me.C1FlexGrid10.Rows.Fixed = 0
        Me.C1FlexGrid10.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid10.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Column
        Me.C1FlexGrid10.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.C1FlexGrid10.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.C1FlexGrid10.Size = New System.Drawing.Size(117, 24)
        Me.C1FlexGrid10.StyleInfo = resources.GetString("C1FlexGrid10.StyleInfo")
        Me.C1FlexGrid10.TabIndex = 240
        Me.C1FlexGrid10.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(437, 121)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(206, 15)
        Me.Label33.TabIndex = 239
        Me.Label33.Text = "תוקף מסמכי זהות(מועד הגשה)"
        '
        'C1FlexGrid9
        '
        Me.C1FlexGrid9.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid9.AutoResize = True
        Me.C1FlexGrid9.BackColor = System.Drawing.Color.Silver
        Me.C1FlexGrid9.ColumnInfo = "1,1,0,0,0,85,Columns:"
        Me.C1FlexGrid9.ExtendLastCol = True
        Me.C1FlexGrid9.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.C1FlexGrid9.Location = New System.Drawing.Point(546, 149)
        Me.C1FlexGrid9.Name = "C1FlexGrid9"
        Me.C1FlexGrid9.Rows.Count = 1
        Me.C1FlexGrid9.Rows.DefaultSize = 20
        Me.C1FlexGrid9.Rows.Fixed = 0
        Me.C1FlexGrid9.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid9.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Column
        Me.C1FlexGrid9.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.C1FlexGrid9.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.C1FlexGrid9.Size = New System.Drawing.Size(117, 24)
        Me.C1FlexGrid9.StyleInfo = resources.GetString("C1FlexGrid9.StyleInfo")
        Me.C1FlexGrid9.TabIndex = 238
        Me.C1FlexGrid9.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'C1FlexGrid3
        '
        Me.C1FlexGrid3.AllowFiltering = True
        Me.C1FlexGrid3.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid3.ColumnInfo = "10,1,0,0,0,85,Columns:0{ /Visible:True/Width:63/DataIndex:0/ComboList:=1/DataMap:=1/}" & _
            " 1{ /Caption:קטגוריה/Width:100/DataIndex:1/NoFilter:True/AlternatingRow:False/}" & _
            " "
        Me.C1FlexGrid3.ExtendLastCol = True
        Me.C1FlexGrid3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.C1FlexGrid3.Location = New System.Drawing.Point(250, 176)
        Me.C1FlexGrid3.Name = "C1FlexGrid3"
        Me.C1FlexGrid3.Rows.Count = 1
        Me.C1FlexGrid3.Rows.DefaultSize = 20
        Me.C1FlexGrid3.Rows.Fixed = 0
        Me.C1FlexGrid3.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.C1FlexGrid3.ShowCursor = True
        Me.C1FlexGrid3.Size = New System.Drawing.Size(143, 24)
        Me.C1FlexGrid3.StyleInfo = resources.GetString("C1FlexGrid3.StyleInfo")
        Me.C1FlexGrid3.TabIndex = 234
        '
        'C1DateEdit4
        '
        Me.C1DateEdit4.Calendar.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DateEdit4.EmptyAsNull = True
        Me.C1DateEdit4.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DateEdit4.Location = New System.Drawing.Point(205, 116)
        Me.C1DateEdit4.Name = "C1DateEdit4"
        Me.C1DateEdit4.Size = New System.Drawing.Size(150, 20)
        Me.C1DateEdit4.TabIndex = 233
        Me.C1DateEdit4.Tag = Nothing
        Me.C1DateEdit4.VisualStyle = C1.Win.C1Input.VisualStyle.System
        '
        'C1DateEdit3
        '
        Me.C1DateEdit3.Calendar.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DateEdit3.EmptyAsNull = True
        Me.C1DateEdit3.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DateEdit3.Location = New System.Drawing.Point(205, 84)
        Me.C1DateEdit3.Name = "C1DateEdit3"
        Me.C1DateEdit3.Size = New System.Drawing.Size(150, 20)
        Me.C1DateEdit3.TabIndex = 232
        Me.C1DateEdit3.Tag = Nothing
        Me.C1DateEdit3.VisualStyle = C1.Win.C1Input.VisualStyle.System
        '
        'C1DateEdit2
        '
        Me.C1DateEdit2.Calendar.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DateEdit2.EmptyAsNull = True
        Me.C1DateEdit2.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DateEdit2.Location = New System.Drawing.Point(205, 52)
        Me.C1DateEdit2.Name = "C1DateEdit2"
        Me.C1DateEdit2.Size = New System.Drawing.Size(150, 20)
        Me.C1DateEdit2.TabIndex = 231
        Me.C1DateEdit2.Tag = Nothing
        Me.C1DateEdit2.VisualStyle = C1.Win.C1Input.VisualStyle.System
        '
        'c1DateEdit1
        '
        Me.c1DateEdit1.Calendar.Font = New System.Drawing.Font("Tahoma", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1DateEdit1.EmptyAsNull = True
        Me.c1DateEdit1.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.c1DateEdit1.Location = New System.Drawing.Point(205, 20)
        Me.c1DateEdit1.Name = "c1DateEdit1"
        Me.c1DateEdit1.Size = New System.Drawing.Size(150, 20)
        Me.c1DateEdit1.TabIndex = 230
        Me.c1DateEdit1.Tag = Nothing
        Me.c1DateEdit1.VisualStyle = C1.Win.C1Input.VisualStyle.System
        '
        'TextBox15
        '
        Me.TextBox15.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox15.Location = New System.Drawing.Point(28, 313)
        Me.TextBox15.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox15.MaxLength = 0
        Me.TextBox15.Multiline = True
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(635, 92)
        Me.TextBox15.TabIndex = 95
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Location = New System.Drawing.Point(24, 290)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(155, 15)
        Me.Label30.TabIndex = 94
        Me.Label30.Text = "פרטים לדו""ח שנתי *"
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox20.Location = New System.Drawing.Point(27, 248)
        Me.CheckBox20.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(239, 19)
        Me.CheckBox20.TabIndex = 93
        Me.CheckBox20.Text = "סמן לקוח ללא תנועה בקובץ מס"
        Me.CheckBox20.UseVisualStyleBackColor = False
        Me.CheckBox20.Visible = False
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox19.Location = New System.Drawing.Point(27, 218)
        Me.CheckBox19.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(195, 19)
        Me.CheckBox19.TabIndex = 92
        Me.CheckBox19.Text = "הצג משימות עובד בטופס ל.ר"
        Me.CheckBox19.UseVisualStyleBackColor = False
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox18.Location = New System.Drawing.Point(447, 90)
        Me.CheckBox18.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(140, 19)
        Me.CheckBox18.TabIndex = 91
        Me.CheckBox18.Text = "w4 לקוח קבלת ייפוי"
        Me.CheckBox18.UseVisualStyleBackColor = False
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox17.Location = New System.Drawing.Point(447, 56)
        Me.CheckBox17.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(158, 19)
        Me.CheckBox17.TabIndex = 90
        Me.CheckBox17.Text = "ליכוד פרטי C ב'17 לקוח"
        Me.CheckBox17.UseVisualStyleBackColor = False
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox16.Location = New System.Drawing.Point(447, 22)
        Me.CheckBox16.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(156, 19)
        Me.CheckBox16.TabIndex = 89
        Me.CheckBox16.Text = "ליכוד מ'66 פרטי לקוח"
        Me.CheckBox16.UseVisualStyleBackColor = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(30, 185)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(192, 15)
        Me.Label29.TabIndex = 75
        Me.Label29.Text = "סימני שאלה לשדות הגמל"
        '
        'ComboBox14
        '
        Me.ComboBox14.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Location = New System.Drawing.Point(205, 146)
        Me.ComboBox14.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(188, 23)
        Me.ComboBox14.TabIndex = 74
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(64, 149)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(98, 15)
        Me.Label28.TabIndex = 64
        Me.Label28.Text = "קוד ריכוז טזנ """
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(90, 117)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(77, 15)
        Me.Label27.TabIndex = 63
        Me.Label27.Text = "קופת גמל 3"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(82, 85)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(84, 15)
        Me.Label26.TabIndex = 62
        Me.Label26.Text = "קופת גמל 2"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(42, 53)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(118, 15)
        Me.Label25.TabIndex = 61
        Me.Label25.Text = "הופעות בשפיות"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(82, 21)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(75, 15)
        Me.Label24.TabIndex = 60
        Me.Label24.Text = "קופת גמל 1"
        '
        'C1DockingTabPage6
        '
        Me.C1DockingTabPage6.Controls.Add(Me.Panel2)
        Me.C1DockingTabPage6.Controls.Add(Me.Panel1)
        Me.C1DockingTabPage6.Controls.Add(Me.CheckBox21)
        Me.C1DockingTabPage6.Location = New System.Drawing.Point(1, 25)
        Me.C1DockingTabPage6.Name = "C1DockingTabPage6"
        Me.C1DockingTabPage6.Size = New System.Drawing.Size(702, 458)
        Me.C1DockingTabPage6.TabIndex = 5
        Me.C1DockingTabPage6.Text = "אזור אלתר"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.CheckBox24)
        Me.Panel2.Controls.Add(Me.TextBox22)
        Me.Panel2.Controls.Add(Me.Label46)
        Me.Panel2.Controls.Add(Me.TextBox23)
        Me.Panel2.Controls.Add(Me.Label50)
        Me.Panel2.Controls.Add(Me.TextBox24)
        Me.Panel2.Controls.Add(Me.Label51)
        Me.Panel2.Controls.Add(Me.CheckBox26)
        Me.Panel2.Controls.Add(Me.Label52)
        Me.Panel2.Location = New System.Drawing.Point(16, 236)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(666, 135)
        Me.Panel2.TabIndex = 205
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox24.Location = New System.Drawing.Point(171, 103)
        Me.CheckBox24.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(69, 19)
        Me.CheckBox24.TabIndex = 211
        Me.CheckBox24.Text = "קבוע קדם"
        Me.CheckBox24.UseVisualStyleBackColor = False
        '
        'TextBox22
        '
        Me.TextBox22.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox22.Location = New System.Drawing.Point(171, 74)
        Me.TextBox22.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox22.MaxLength = 0
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(113, 21)
        Me.TextBox22.TabIndex = 210
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Location = New System.Drawing.Point(71, 77)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(80, 15)
        Me.Label46.TabIndex = 209
        Me.Label46.Text = "מזהה לקוח:"
        '
        'TextBox23
        '
        Me.TextBox23.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox23.Location = New System.Drawing.Point(171, 45)
        Me.TextBox23.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox23.MaxLength = 17
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(186, 21)
        Me.TextBox23.TabIndex = 208
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Location = New System.Drawing.Point(50, 48)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(101, 15)
        Me.Label50.TabIndex = 207
        Me.Label50.Text = "ת.ז/ח.פ לקוח"
        '
        'TextBox24
        '
        Me.TextBox24.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox24.Location = New System.Drawing.Point(171, 16)
        Me.TextBox24.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox24.MaxLength = 9
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(186, 21)
        Me.TextBox24.TabIndex = 206
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Location = New System.Drawing.Point(17, 19)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(134, 15)
        Me.Label51.TabIndex = 205
        Me.Label51.Text = "מספר אישי עובד הגמול"
        '
        'CheckBox26
        '
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox26.Checked = True
        Me.CheckBox26.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox26.Location = New System.Drawing.Point(501, 9)
        Me.CheckBox26.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(103, 19)
        Me.CheckBox26.TabIndex = 204
        Me.CheckBox26.Text = "היגוי קבוע קדם"
        Me.CheckBox26.UseVisualStyleBackColor = False
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(630, 4)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(21, 24)
        Me.Label52.TabIndex = 0
        Me.Label52.Text = "2"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CheckBox25)
        Me.Panel1.Controls.Add(Me.TextBox19)
        Me.Panel1.Controls.Add(Me.Label49)
        Me.Panel1.Controls.Add(Me.TextBox18)
        Me.Panel1.Controls.Add(Me.Label48)
        Me.Panel1.Controls.Add(Me.TextBox17)
        Me.Panel1.Controls.Add(Me.Label47)
        Me.Panel1.Controls.Add(Me.CheckBox23)
        Me.Panel1.Controls.Add(Me.Label45)
        Me.Panel1.Location = New System.Drawing.Point(16, 79)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(666, 135)
        Me.Panel1.TabIndex = 204
        '
        'CheckBox25
        '
        Me.CheckBox25.AutoSize = True
        Me.CheckBox25.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox25.Location = New System.Drawing.Point(171, 103)
        Me.CheckBox25.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(69, 19)
        Me.CheckBox25.TabIndex = 211
        Me.CheckBox25.Text = "קבוע קדם"
        Me.CheckBox25.UseVisualStyleBackColor = False
        '
        'TextBox19
        '
        Me.TextBox19.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox19.Location = New System.Drawing.Point(171, 74)
        Me.TextBox19.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox19.MaxLength = 0
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(113, 21)
        Me.TextBox19.TabIndex = 210
        Me.TextBox19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Location = New System.Drawing.Point(71, 77)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(80, 15)
        Me.Label49.TabIndex = 209
        Me.Label49.Text = "מזהה לקוח:"
        '
        'TextBox18
        '
        Me.TextBox18.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox18.Location = New System.Drawing.Point(171, 45)
        Me.TextBox18.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox18.MaxLength = 17
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(186, 21)
        Me.TextBox18.TabIndex = 208
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Location = New System.Drawing.Point(50, 48)
        Me.Label48.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(101, 15)
        Me.Label48.TabIndex = 207
        Me.Label48.Text = "ת.ז/ח.פ לקוח"
        '
        'TextBox17
        '
        Me.TextBox17.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox17.Location = New System.Drawing.Point(171, 16)
        Me.TextBox17.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox17.MaxLength = 9
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(186, 21)
        Me.TextBox17.TabIndex = 206
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Location = New System.Drawing.Point(17, 19)
        Me.Label47.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(134, 15)
        Me.Label47.TabIndex = 205
        Me.Label47.Text = "מספר אישי עובד הגמול"
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox23.Checked = True
        Me.CheckBox23.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox23.Location = New System.Drawing.Point(501, 9)
        Me.CheckBox23.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(103, 19)
        Me.CheckBox23.TabIndex = 204
        Me.CheckBox23.Text = "היגוי קבוע קדם"
        Me.CheckBox23.UseVisualStyleBackColor = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(630, 4)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(21, 24)
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "1"
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox21.Location = New System.Drawing.Point(16, 29)
        Me.CheckBox21.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(190, 20)
        Me.CheckBox21.TabIndex = 203
        Me.CheckBox21.Text = "לקזז חשבוניות זיכוי שוטפות"
        Me.CheckBox21.UseVisualStyleBackColor = False
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(607, 507)
        Me.ActCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.ActCancel.Name = "ActCancel"
        Me.ActCancel.Size = New System.Drawing.Size(110, 35)
        Me.ActCancel.TabIndex = 2
        Me.ActCancel.Text = " יציאה  ESC"
        Me.ActCancel.UseVisualStyleBackColor = True
        '
        'ActOk
        '
        Me.ActOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ActOk.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActOk.Location = New System.Drawing.Point(489, 507)
        Me.ActOk.Margin = New System.Windows.Forms.Padding(4)
        Me.ActOk.Name = "ActOk"
        Me.ActOk.Size = New System.Drawing.Size(110, 35)
        Me.ActOk.TabIndex = 1
        Me.ActOk.Text = " אישור   F9"
        Me.ActOk.UseVisualStyleBackColor = True
        '
        'cmbState
        '
        Me.cmbState.BackColor = System.Drawing.SystemColors.Info
        Me.cmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbState.FormattingEnabled = True
        Me.cmbState.Location = New System.Drawing.Point(280, 153)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.Size = New System.Drawing.Size(54, 21)
        Me.cmbState.TabIndex = 53
        '
        'txtOwner
        '
        Me.txtOwner.BackColor = System.Drawing.SystemColors.Info
        Me.txtOwner.Location = New System.Drawing.Point(93, 72)
        Me.txtOwner.MaxLength = 40
        Me.txtOwner.Name = "txtOwner"
        Me.txtOwner.Size = New System.Drawing.Size(348, 20)
        Me.txtOwner.TabIndex = 52
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(18, 76)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 13)
        Me.Label8.TabIndex = 51
        Me.Label8.Text = "בעלים:"
        '
        'txtZip
        '
        Me.txtZip.BackColor = System.Drawing.SystemColors.Info
        Me.txtZip.Location = New System.Drawing.Point(336, 154)
        Me.txtZip.MaxLength = 10
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(105, 20)
        Me.txtZip.TabIndex = 33
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(19, 240)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 49
        Me.Label7.Text = "מייל:"
        '
        'txtCity
        '
        Me.txtCity.BackColor = System.Drawing.SystemColors.Info
        Me.txtCity.Location = New System.Drawing.Point(93, 154)
        Me.txtCity.MaxLength = 30
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(185, 20)
        Me.txtCity.TabIndex = 31
        '
        'txtPhone
        '
        Me.txtPhone.BackColor = System.Drawing.SystemColors.Info
        Me.txtPhone.Location = New System.Drawing.Point(131, 184)
        Me.txtPhone.MaxLength = 15
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(131, 20)
        Me.txtPhone.TabIndex = 46
        '
        'txtStreet2
        '
        Me.txtStreet2.BackColor = System.Drawing.SystemColors.Info
        Me.txtStreet2.Location = New System.Drawing.Point(93, 128)
        Me.txtStreet2.MaxLength = 50
        Me.txtStreet2.Name = "txtStreet2"
        Me.txtStreet2.Size = New System.Drawing.Size(349, 20)
        Me.txtStreet2.TabIndex = 30
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(19, 188)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 13)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "טלפון עסקי:"
        '
        'txtStreet1
        '
        Me.txtStreet1.BackColor = System.Drawing.SystemColors.Info
        Me.txtStreet1.Location = New System.Drawing.Point(93, 102)
        Me.txtStreet1.MaxLength = 50
        Me.txtStreet1.Name = "txtStreet1"
        Me.txtStreet1.Size = New System.Drawing.Size(349, 20)
        Me.txtStreet1.TabIndex = 29
        '
        'txtFax
        '
        Me.txtFax.BackColor = System.Drawing.SystemColors.Info
        Me.txtFax.Location = New System.Drawing.Point(131, 210)
        Me.txtFax.MaxLength = 20
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(131, 20)
        Me.txtFax.TabIndex = 48
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(19, 214)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = "פקס עסקי:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(19, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "כתובת:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(19, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "מספר אישי:"
        '
        'txtEMail
        '
        Me.txtEMail.BackColor = System.Drawing.SystemColors.Info
        Me.txtEMail.Location = New System.Drawing.Point(131, 236)
        Me.txtEMail.MaxLength = 30
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.Size = New System.Drawing.Size(310, 20)
        Me.txtEMail.TabIndex = 50
        '
        'txtFederalID
        '
        Me.txtFederalID.BackColor = System.Drawing.SystemColors.Info
        Me.txtFederalID.Location = New System.Drawing.Point(341, 20)
        Me.txtFederalID.MaxLength = 12
        Me.txtFederalID.Name = "txtFederalID"
        Me.txtFederalID.Size = New System.Drawing.Size(100, 20)
        Me.txtFederalID.TabIndex = 44
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(276, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "איגוד ח.פ.:"
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.SystemColors.Info
        Me.txtName.Location = New System.Drawing.Point(93, 46)
        Me.txtName.MaxLength = 40
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(348, 20)
        Me.txtName.TabIndex = 41
        '
        'txtID
        '
        Me.txtID.BackColor = System.Drawing.SystemColors.Info
        Me.txtID.Location = New System.Drawing.Point(93, 21)
        Me.txtID.MaxLength = 20
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(100, 20)
        Me.txtID.TabIndex = 40
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(18, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "שם 1:"
        '
        'PR_Employee
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.ActCancel
        Me.CaptionFont = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(730, 555)
        Me.Controls.Add(Me.ActCancel)
        Me.Controls.Add(Me.ActOk)
        Me.Controls.Add(Me.C1DockingTab1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PR_Employee"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "   עובדי גריד"
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTab1.ResumeLayout(False)
        Me.C1DockingTabPage1.ResumeLayout(False)
        Me.C1DockingTabPage1.PerformLayout()
        Me.C1DockingTabPage2.ResumeLayout(False)
        Me.C1DockingTabPage2.PerformLayout()
        CType(Me.C1FlexGrid8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGrid7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage3.ResumeLayout(False)
        Me.C1DockingTabPage3.PerformLayout()
        CType(Me.C1FlexGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGrid4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage4.ResumeLayout(False)
        Me.C1DockingTabPage4.PerformLayout()
        CType(Me.C1FlexGrid6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DateEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGrid5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DateEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage5.ResumeLayout(False)
        Me.C1DockingTabPage5.PerformLayout()
        CType(Me.C1FlexGrid10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGrid9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGrid3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DateEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DateEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1DateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage6.ResumeLayout(False)
        Me.C1DockingTabPage6.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
