Partial Class PR_W2c_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PR_W2c_26))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.txtEmployeeLName = New System.Windows.Forms.TextBox()
        Me.txtEmployeeFName = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.txtField20_2 = New C1.Win.C1Input.C1TextBox()
        Me.txtField20_1 = New C1.Win.C1Input.C1TextBox()
        Me.txtField19_2 = New C1.Win.C1Input.C1TextBox()
        Me.txtField19_1 = New C1.Win.C1Input.C1TextBox()
        Me.txtField18_2 = New C1.Win.C1Input.C1TextBox()
        Me.txtField18_1 = New C1.Win.C1Input.C1TextBox()
        Me.txtField17_2 = New C1.Win.C1Input.C1TextBox()
        Me.txtField17_1 = New C1.Win.C1Input.C1TextBox()
        Me.txtField16_2 = New C1.Win.C1Input.C1TextBox()
        Me.txtField16_1 = New C1.Win.C1Input.C1TextBox()
        Me.txtField15_2 = New C1.Win.C1Input.C1TextBox()
        Me.txtField15_1 = New C1.Win.C1Input.C1TextBox()
        Me.C1FlexGrid6 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.txtField14_4 = New C1.Win.C1Input.C1TextBox()
        Me.txtField14_3 = New C1.Win.C1Input.C1TextBox()
        Me.txtField14_2 = New C1.Win.C1Input.C1TextBox()
        Me.txtField14_1 = New C1.Win.C1Input.C1TextBox()
        Me.txtField12_4Code = New C1.Win.C1Input.C1TextBox()
        Me.txtField12_3Code = New C1.Win.C1Input.C1TextBox()
        Me.txtField12_2Code = New C1.Win.C1Input.C1TextBox()
        Me.txtField12_1Code = New C1.Win.C1Input.C1TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.txtField14_3Code = New C1.Win.C1Input.C1TextBox()
        Me.txtField14_4Code = New C1.Win.C1Input.C1TextBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.txtField12_3 = New C1.Win.C1Input.C1TextBox()
        Me.txtField14_2Code = New C1.Win.C1Input.C1TextBox()
        Me.txtField12_2 = New C1.Win.C1Input.C1TextBox()
        Me.txtField14_1Code = New C1.Win.C1Input.C1TextBox()
        Me.txtField12_1 = New C1.Win.C1Input.C1TextBox()
        Me.txtField12_4 = New C1.Win.C1Input.C1TextBox()
        Me.txtField11 = New C1.Win.C1Input.C1TextBox()
        Me.txtField10 = New C1.Win.C1Input.C1TextBox()
        Me.txtField8 = New C1.Win.C1Input.C1TextBox()
        Me.txtField7 = New C1.Win.C1Input.C1TextBox()
        Me.txtField6 = New C1.Win.C1Input.C1TextBox()
        Me.txtField5 = New C1.Win.C1Input.C1TextBox()
        Me.txtField4 = New C1.Win.C1Input.C1TextBox()
        Me.txtField3 = New C1.Win.C1Input.C1TextBox()
        Me.txtField2 = New C1.Win.C1Input.C1TextBox()
        Me.txtField1 = New C1.Win.C1Input.C1TextBox()
        Me.txtEmployeeAddress2 = New System.Windows.Forms.TextBox()
        Me.txtEmployeeAddress1 = New System.Windows.Forms.TextBox()
        Me.txtControlNumber = New System.Windows.Forms.TextBox()
        Me.txtEmployerAddress3 = New System.Windows.Forms.TextBox()
        Me.txtEmployerAddress2 = New System.Windows.Forms.TextBox()
        Me.txtEmployerAddress1 = New System.Windows.Forms.TextBox()
        Me.txtEmployerName = New System.Windows.Forms.TextBox()
        Me.txtFederalID = New System.Windows.Forms.TextBox()
        Me.txtEmployeeAddress3 = New System.Windows.Forms.TextBox()
        Me.C1PictureBox1 = New C1.Win.C1Input.C1PictureBox()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.ActPrint = New C1.Win.C1Input.C1Button()
        Me.ActCancel = New C1.Win.C1Input.C1Button()
        Me.C1PdfDocument1 = New C1.C1Pdf.C1PdfDocument()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.txtField20_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField20_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField19_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField19_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField18_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField18_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField17_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField17_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField16_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField16_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField15_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField15_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField14_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField14_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField14_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField14_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField12_4Code, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField12_3Code, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField12_2Code, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField12_1Code, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField14_3Code, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField14_4Code, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField12_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField14_2Code, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField12_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField14_1Code, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField12_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField12_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtField1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.AutoScroll = True
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.SplitContainer1.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox7)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtEmployeeLName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtEmployeeFName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField20_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField20_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField19_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField19_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField18_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField18_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField17_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField17_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField16_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField16_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField15_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField15_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.C1FlexGrid6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label7)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox40)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox41)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox42)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox43)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox44)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox45)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox46)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox39)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox38)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox37)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox36)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox35)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox34)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox33)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox31)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox32)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox29)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox30)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox26)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox27)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox25)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox24)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox22)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox23)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox20)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox21)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox18)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox19)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox17)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox16)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox15)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox14)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox13)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox12)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox11)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox10)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox9)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox8)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox7)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox28)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField14_4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField14_3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField14_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField14_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField12_4Code)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField12_3Code)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField12_2Code)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField12_1Code)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField14_3Code)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField14_4Code)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CheckBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField12_3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField14_2Code)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField12_2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField14_1Code)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField12_1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField12_4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField11)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField10)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField8)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField7)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtField1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtEmployeeAddress2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtEmployeeAddress1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtControlNumber)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtEmployerAddress3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtEmployerAddress2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtEmployerAddress1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtEmployerName)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtFederalID)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtEmployeeAddress3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.C1PictureBox1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.RadioButton7)
        Me.SplitContainer1.Panel2.Controls.Add(Me.RadioButton6)
        Me.SplitContainer1.Panel2.Controls.Add(Me.RadioButton5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.RadioButton4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.RadioButton3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.RadioButton2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.RadioButton1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActPrint)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActCancel)
        Me.SplitContainer1.Size = New System.Drawing.Size(992, 669)
        Me.SplitContainer1.SplitterDistance = 848
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 1
        Me.SplitContainer1.TabStop = False
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox5.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.Location = New System.Drawing.Point(176, 582)
        Me.CheckBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox5.TabIndex = 471
        Me.CheckBox5.TabStop = False
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox6.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox6.Location = New System.Drawing.Point(121, 582)
        Me.CheckBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox6.TabIndex = 470
        Me.CheckBox6.TabStop = False
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox7.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox7.Location = New System.Drawing.Point(71, 582)
        Me.CheckBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox7.TabIndex = 469
        Me.CheckBox7.TabStop = False
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'txtEmployeeLName
        '
        Me.txtEmployeeLName.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployeeLName.Enabled = False
        Me.txtEmployeeLName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeLName.Location = New System.Drawing.Point(630, 275)
        Me.txtEmployeeLName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployeeLName.MaxLength = 20
        Me.txtEmployeeLName.Name = "txtEmployeeLName"
        Me.txtEmployeeLName.ReadOnly = True
        Me.txtEmployeeLName.Size = New System.Drawing.Size(136, 20)
        Me.txtEmployeeLName.TabIndex = 468
        Me.txtEmployeeLName.TabStop = False
        '
        'txtEmployeeFName
        '
        Me.txtEmployeeFName.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployeeFName.Enabled = False
        Me.txtEmployeeFName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeFName.Location = New System.Drawing.Point(438, 275)
        Me.txtEmployeeFName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployeeFName.MaxLength = 20
        Me.txtEmployeeFName.Name = "txtEmployeeFName"
        Me.txtEmployeeFName.ReadOnly = True
        Me.txtEmployeeFName.Size = New System.Drawing.Size(175, 20)
        Me.txtEmployeeFName.TabIndex = 467
        Me.txtEmployeeFName.TabStop = False
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(264, 780)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.MaxLength = 20
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(161, 20)
        Me.TextBox2.TabIndex = 466
        Me.TextBox2.TabStop = False
        '
        'txtField20_2
        '
        Me.txtField20_2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField20_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField20_2.Location = New System.Drawing.Point(643, 978)
        Me.txtField20_2.Name = "txtField20_2"
        Me.txtField20_2.NumericInput = False
        Me.txtField20_2.Size = New System.Drawing.Size(109, 19)
        Me.txtField20_2.TabIndex = 465
        Me.txtField20_2.Tag = Nothing
        Me.txtField20_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField20_1
        '
        Me.txtField20_1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField20_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField20_1.Location = New System.Drawing.Point(264, 978)
        Me.txtField20_1.Name = "txtField20_1"
        Me.txtField20_1.NumericInput = False
        Me.txtField20_1.Size = New System.Drawing.Size(109, 19)
        Me.txtField20_1.TabIndex = 464
        Me.txtField20_1.Tag = Nothing
        Me.txtField20_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField19_2
        '
        Me.txtField19_2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField19_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField19_2.Location = New System.Drawing.Point(643, 949)
        Me.txtField19_2.Name = "txtField19_2"
        Me.txtField19_2.Size = New System.Drawing.Size(109, 19)
        Me.txtField19_2.TabIndex = 463
        Me.txtField19_2.Tag = Nothing
        Me.txtField19_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField19_1
        '
        Me.txtField19_1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField19_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField19_1.Location = New System.Drawing.Point(264, 949)
        Me.txtField19_1.Name = "txtField19_1"
        Me.txtField19_1.Size = New System.Drawing.Size(109, 19)
        Me.txtField19_1.TabIndex = 462
        Me.txtField19_1.Tag = Nothing
        Me.txtField19_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField18_2
        '
        Me.txtField18_2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField18_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField18_2.Location = New System.Drawing.Point(643, 911)
        Me.txtField18_2.Name = "txtField18_2"
        Me.txtField18_2.Size = New System.Drawing.Size(109, 19)
        Me.txtField18_2.TabIndex = 461
        Me.txtField18_2.Tag = Nothing
        Me.txtField18_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField18_1
        '
        Me.txtField18_1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField18_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField18_1.Location = New System.Drawing.Point(264, 911)
        Me.txtField18_1.Name = "txtField18_1"
        Me.txtField18_1.Size = New System.Drawing.Size(109, 19)
        Me.txtField18_1.TabIndex = 460
        Me.txtField18_1.Tag = Nothing
        Me.txtField18_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField17_2
        '
        Me.txtField17_2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField17_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField17_2.Location = New System.Drawing.Point(643, 845)
        Me.txtField17_2.Name = "txtField17_2"
        Me.txtField17_2.Size = New System.Drawing.Size(100, 19)
        Me.txtField17_2.TabIndex = 459
        Me.txtField17_2.Tag = Nothing
        Me.txtField17_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField17_1
        '
        Me.txtField17_1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField17_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField17_1.Location = New System.Drawing.Point(264, 845)
        Me.txtField17_1.Name = "txtField17_1"
        Me.txtField17_1.Size = New System.Drawing.Size(100, 19)
        Me.txtField17_1.TabIndex = 458
        Me.txtField17_1.Tag = Nothing
        Me.txtField17_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField16_2
        '
        Me.txtField16_2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField16_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField16_2.Location = New System.Drawing.Point(643, 816)
        Me.txtField16_2.Name = "txtField16_2"
        Me.txtField16_2.Size = New System.Drawing.Size(100, 19)
        Me.txtField16_2.TabIndex = 457
        Me.txtField16_2.Tag = Nothing
        Me.txtField16_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField16_1
        '
        Me.txtField16_1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField16_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField16_1.Location = New System.Drawing.Point(264, 816)
        Me.txtField16_1.Name = "txtField16_1"
        Me.txtField16_1.Size = New System.Drawing.Size(100, 19)
        Me.txtField16_1.TabIndex = 456
        Me.txtField16_1.Tag = Nothing
        Me.txtField16_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField15_2
        '
        Me.txtField15_2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField15_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField15_2.Location = New System.Drawing.Point(643, 744)
        Me.txtField15_2.Name = "txtField15_2"
        Me.txtField15_2.NumericInput = False
        Me.txtField15_2.Size = New System.Drawing.Size(33, 19)
        Me.txtField15_2.TabIndex = 455
        Me.txtField15_2.Tag = Nothing
        '
        'txtField15_1
        '
        Me.txtField15_1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField15_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField15_1.Location = New System.Drawing.Point(264, 744)
        Me.txtField15_1.Name = "txtField15_1"
        Me.txtField15_1.NumericInput = False
        Me.txtField15_1.Size = New System.Drawing.Size(33, 19)
        Me.txtField15_1.TabIndex = 454
        Me.txtField15_1.Tag = Nothing
        '
        'C1FlexGrid6
        '
        Me.C1FlexGrid6.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid6.AutoResize = True
        Me.C1FlexGrid6.BackColor = System.Drawing.Color.Silver
        Me.C1FlexGrid6.ColumnInfo = "10,1,0,0,0,85,Columns:0{}1{}"
        Me.C1FlexGrid6.ExtendLastCol = True
        Me.C1FlexGrid6.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.C1FlexGrid6.Location = New System.Drawing.Point(144, 14)
        Me.C1FlexGrid6.Name = "C1FlexGrid6"
        Me.C1FlexGrid6.Rows.Count = 1
        Me.C1FlexGrid6.Rows.DefaultSize = 20
        Me.C1FlexGrid6.Rows.Fixed = 0
        Me.C1FlexGrid6.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid6.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Column
        Me.C1FlexGrid6.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.C1FlexGrid6.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.C1FlexGrid6.Size = New System.Drawing.Size(401, 24)
        Me.C1FlexGrid6.StyleInfo = resources.GetString("C1FlexGrid6.StyleInfo")
        Me.C1FlexGrid6.TabIndex = 453
        Me.C1FlexGrid6.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(50, 21)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 16)
        Me.Label7.TabIndex = 452
        Me.Label7.Text = "JURISDICTION"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox4.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.Location = New System.Drawing.Point(777, 166)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox4.TabIndex = 451
        Me.CheckBox4.TabStop = False
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'TextBox40
        '
        Me.TextBox40.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox40.ForeColor = System.Drawing.Color.Black
        Me.TextBox40.Location = New System.Drawing.Point(449, 976)
        Me.TextBox40.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox40.MaxLength = 20
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(124, 21)
        Me.TextBox40.TabIndex = 450
        '
        'TextBox41
        '
        Me.TextBox41.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox41.ForeColor = System.Drawing.Color.Black
        Me.TextBox41.Location = New System.Drawing.Point(449, 947)
        Me.TextBox41.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox41.MaxLength = 20
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(124, 21)
        Me.TextBox41.TabIndex = 449
        Me.TextBox41.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox42
        '
        Me.TextBox42.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox42.ForeColor = System.Drawing.Color.Black
        Me.TextBox42.Location = New System.Drawing.Point(449, 909)
        Me.TextBox42.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox42.MaxLength = 20
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(124, 21)
        Me.TextBox42.TabIndex = 448
        Me.TextBox42.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox43
        '
        Me.TextBox43.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox43.ForeColor = System.Drawing.Color.Black
        Me.TextBox43.Location = New System.Drawing.Point(449, 843)
        Me.TextBox43.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox43.MaxLength = 20
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(124, 21)
        Me.TextBox43.TabIndex = 447
        Me.TextBox43.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox44
        '
        Me.TextBox44.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox44.ForeColor = System.Drawing.Color.Black
        Me.TextBox44.Location = New System.Drawing.Point(449, 814)
        Me.TextBox44.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox44.MaxLength = 20
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(124, 21)
        Me.TextBox44.TabIndex = 446
        Me.TextBox44.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox45
        '
        Me.TextBox45.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox45.ForeColor = System.Drawing.Color.Black
        Me.TextBox45.Location = New System.Drawing.Point(449, 779)
        Me.TextBox45.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox45.MaxLength = 20
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(161, 21)
        Me.TextBox45.TabIndex = 445
        '
        'TextBox46
        '
        Me.TextBox46.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox46.ForeColor = System.Drawing.Color.Black
        Me.TextBox46.Location = New System.Drawing.Point(449, 742)
        Me.TextBox46.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox46.MaxLength = 20
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(33, 21)
        Me.TextBox46.TabIndex = 444
        '
        'TextBox39
        '
        Me.TextBox39.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox39.ForeColor = System.Drawing.Color.Black
        Me.TextBox39.Location = New System.Drawing.Point(71, 976)
        Me.TextBox39.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox39.MaxLength = 20
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(124, 21)
        Me.TextBox39.TabIndex = 443
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox38.ForeColor = System.Drawing.Color.Black
        Me.TextBox38.Location = New System.Drawing.Point(71, 947)
        Me.TextBox38.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox38.MaxLength = 20
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(124, 21)
        Me.TextBox38.TabIndex = 442
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox37.ForeColor = System.Drawing.Color.Black
        Me.TextBox37.Location = New System.Drawing.Point(71, 909)
        Me.TextBox37.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox37.MaxLength = 20
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(124, 21)
        Me.TextBox37.TabIndex = 441
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox36.ForeColor = System.Drawing.Color.Black
        Me.TextBox36.Location = New System.Drawing.Point(71, 843)
        Me.TextBox36.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox36.MaxLength = 20
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(124, 21)
        Me.TextBox36.TabIndex = 440
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox35
        '
        Me.TextBox35.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox35.ForeColor = System.Drawing.Color.Black
        Me.TextBox35.Location = New System.Drawing.Point(71, 814)
        Me.TextBox35.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox35.MaxLength = 20
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(124, 21)
        Me.TextBox35.TabIndex = 439
        Me.TextBox35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox34
        '
        Me.TextBox34.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox34.ForeColor = System.Drawing.Color.Black
        Me.TextBox34.Location = New System.Drawing.Point(71, 779)
        Me.TextBox34.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox34.MaxLength = 20
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(161, 21)
        Me.TextBox34.TabIndex = 438
        '
        'TextBox33
        '
        Me.TextBox33.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox33.ForeColor = System.Drawing.Color.Black
        Me.TextBox33.Location = New System.Drawing.Point(71, 742)
        Me.TextBox33.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox33.MaxLength = 20
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(33, 21)
        Me.TextBox33.TabIndex = 437
        '
        'TextBox31
        '
        Me.TextBox31.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox31.ForeColor = System.Drawing.Color.Black
        Me.TextBox31.Location = New System.Drawing.Point(162, 680)
        Me.TextBox31.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox31.MaxLength = 20
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(70, 21)
        Me.TextBox31.TabIndex = 436
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox32
        '
        Me.TextBox32.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox32.ForeColor = System.Drawing.Color.Black
        Me.TextBox32.Location = New System.Drawing.Point(69, 680)
        Me.TextBox32.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox32.MaxLength = 20
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(70, 21)
        Me.TextBox32.TabIndex = 435
        '
        'TextBox29
        '
        Me.TextBox29.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox29.ForeColor = System.Drawing.Color.Black
        Me.TextBox29.Location = New System.Drawing.Point(166, 645)
        Me.TextBox29.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox29.MaxLength = 20
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(70, 21)
        Me.TextBox29.TabIndex = 434
        Me.TextBox29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox30
        '
        Me.TextBox30.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox30.ForeColor = System.Drawing.Color.Black
        Me.TextBox30.Location = New System.Drawing.Point(73, 645)
        Me.TextBox30.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox30.MaxLength = 20
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(85, 21)
        Me.TextBox30.TabIndex = 433
        '
        'TextBox26
        '
        Me.TextBox26.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox26.ForeColor = System.Drawing.Color.Black
        Me.TextBox26.Location = New System.Drawing.Point(166, 628)
        Me.TextBox26.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox26.MaxLength = 20
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(70, 21)
        Me.TextBox26.TabIndex = 432
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox27
        '
        Me.TextBox27.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox27.ForeColor = System.Drawing.Color.Black
        Me.TextBox27.Location = New System.Drawing.Point(73, 628)
        Me.TextBox27.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox27.MaxLength = 20
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(85, 21)
        Me.TextBox27.TabIndex = 431
        '
        'TextBox25
        '
        Me.TextBox25.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox25.ForeColor = System.Drawing.Color.Black
        Me.TextBox25.Location = New System.Drawing.Point(166, 609)
        Me.TextBox25.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox25.MaxLength = 20
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(70, 21)
        Me.TextBox25.TabIndex = 430
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox24
        '
        Me.TextBox24.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox24.ForeColor = System.Drawing.Color.Black
        Me.TextBox24.Location = New System.Drawing.Point(73, 609)
        Me.TextBox24.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox24.MaxLength = 20
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(85, 21)
        Me.TextBox24.TabIndex = 429
        '
        'TextBox22
        '
        Me.TextBox22.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox22.ForeColor = System.Drawing.Color.Black
        Me.TextBox22.Location = New System.Drawing.Point(491, 663)
        Me.TextBox22.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox22.MaxLength = 20
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(92, 21)
        Me.TextBox22.TabIndex = 428
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox23
        '
        Me.TextBox23.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox23.ForeColor = System.Drawing.Color.Black
        Me.TextBox23.Location = New System.Drawing.Point(438, 663)
        Me.TextBox23.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox23.MaxLength = 20
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(34, 21)
        Me.TextBox23.TabIndex = 427
        '
        'TextBox20
        '
        Me.TextBox20.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox20.ForeColor = System.Drawing.Color.Black
        Me.TextBox20.Location = New System.Drawing.Point(491, 626)
        Me.TextBox20.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox20.MaxLength = 20
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(92, 21)
        Me.TextBox20.TabIndex = 426
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox21
        '
        Me.TextBox21.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox21.ForeColor = System.Drawing.Color.Black
        Me.TextBox21.Location = New System.Drawing.Point(438, 626)
        Me.TextBox21.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox21.MaxLength = 20
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(34, 21)
        Me.TextBox21.TabIndex = 425
        '
        'TextBox18
        '
        Me.TextBox18.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox18.ForeColor = System.Drawing.Color.Black
        Me.TextBox18.Location = New System.Drawing.Point(491, 592)
        Me.TextBox18.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox18.MaxLength = 20
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(92, 21)
        Me.TextBox18.TabIndex = 424
        Me.TextBox18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox19
        '
        Me.TextBox19.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox19.ForeColor = System.Drawing.Color.Black
        Me.TextBox19.Location = New System.Drawing.Point(438, 592)
        Me.TextBox19.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox19.MaxLength = 20
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(34, 21)
        Me.TextBox19.TabIndex = 423
        '
        'TextBox17
        '
        Me.TextBox17.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox17.ForeColor = System.Drawing.Color.Black
        Me.TextBox17.Location = New System.Drawing.Point(491, 563)
        Me.TextBox17.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox17.MaxLength = 20
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(92, 21)
        Me.TextBox17.TabIndex = 422
        Me.TextBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox16
        '
        Me.TextBox16.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox16.ForeColor = System.Drawing.Color.Black
        Me.TextBox16.Location = New System.Drawing.Point(438, 561)
        Me.TextBox16.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox16.MaxLength = 20
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(34, 21)
        Me.TextBox16.TabIndex = 421
        '
        'TextBox15
        '
        Me.TextBox15.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox15.ForeColor = System.Drawing.Color.Black
        Me.TextBox15.Location = New System.Drawing.Point(73, 546)
        Me.TextBox15.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox15.MaxLength = 20
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(124, 21)
        Me.TextBox15.TabIndex = 420
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox14.ForeColor = System.Drawing.Color.Black
        Me.TextBox14.Location = New System.Drawing.Point(449, 529)
        Me.TextBox14.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox14.MaxLength = 20
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(124, 21)
        Me.TextBox14.TabIndex = 419
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.ForeColor = System.Drawing.Color.Black
        Me.TextBox13.Location = New System.Drawing.Point(449, 494)
        Me.TextBox13.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox13.MaxLength = 20
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(124, 21)
        Me.TextBox13.TabIndex = 418
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox12.ForeColor = System.Drawing.Color.Black
        Me.TextBox12.Location = New System.Drawing.Point(449, 461)
        Me.TextBox12.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox12.MaxLength = 20
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(124, 21)
        Me.TextBox12.TabIndex = 417
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.ForeColor = System.Drawing.Color.Black
        Me.TextBox11.Location = New System.Drawing.Point(449, 427)
        Me.TextBox11.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox11.MaxLength = 20
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(124, 21)
        Me.TextBox11.TabIndex = 416
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.ForeColor = System.Drawing.Color.Black
        Me.TextBox10.Location = New System.Drawing.Point(449, 393)
        Me.TextBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox10.MaxLength = 20
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(124, 21)
        Me.TextBox10.TabIndex = 415
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.ForeColor = System.Drawing.Color.Black
        Me.TextBox9.Location = New System.Drawing.Point(73, 493)
        Me.TextBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox9.MaxLength = 20
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(124, 21)
        Me.TextBox9.TabIndex = 414
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.ForeColor = System.Drawing.Color.Black
        Me.TextBox8.Location = New System.Drawing.Point(73, 461)
        Me.TextBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox8.MaxLength = 20
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(124, 21)
        Me.TextBox8.TabIndex = 413
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.ForeColor = System.Drawing.Color.Black
        Me.TextBox7.Location = New System.Drawing.Point(73, 427)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox7.MaxLength = 20
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(124, 21)
        Me.TextBox7.TabIndex = 412
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.ForeColor = System.Drawing.Color.Black
        Me.TextBox6.Location = New System.Drawing.Point(73, 393)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox6.MaxLength = 20
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(124, 21)
        Me.TextBox6.TabIndex = 411
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.ForeColor = System.Drawing.Color.Black
        Me.TextBox5.Location = New System.Drawing.Point(630, 246)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox5.MaxLength = 20
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(136, 21)
        Me.TextBox5.TabIndex = 410
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.ForeColor = System.Drawing.Color.Black
        Me.TextBox4.Location = New System.Drawing.Point(438, 246)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox4.MaxLength = 20
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(175, 21)
        Me.TextBox4.TabIndex = 409
        '
        'TextBox28
        '
        Me.TextBox28.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox28.ForeColor = System.Drawing.Color.Black
        Me.TextBox28.Location = New System.Drawing.Point(438, 214)
        Me.TextBox28.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox28.MaxLength = 20
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(162, 21)
        Me.TextBox28.TabIndex = 408
        '
        'txtField14_4
        '
        Me.txtField14_4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField14_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField14_4.Location = New System.Drawing.Point(355, 684)
        Me.txtField14_4.Name = "txtField14_4"
        Me.txtField14_4.Size = New System.Drawing.Size(70, 19)
        Me.txtField14_4.TabIndex = 310
        Me.txtField14_4.Tag = Nothing
        Me.txtField14_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField14_3
        '
        Me.txtField14_3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField14_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField14_3.Location = New System.Drawing.Point(354, 647)
        Me.txtField14_3.Name = "txtField14_3"
        Me.txtField14_3.Size = New System.Drawing.Size(70, 19)
        Me.txtField14_3.TabIndex = 309
        Me.txtField14_3.Tag = Nothing
        Me.txtField14_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField14_2
        '
        Me.txtField14_2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField14_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField14_2.Location = New System.Drawing.Point(354, 628)
        Me.txtField14_2.Name = "txtField14_2"
        Me.txtField14_2.Size = New System.Drawing.Size(70, 19)
        Me.txtField14_2.TabIndex = 308
        Me.txtField14_2.Tag = Nothing
        Me.txtField14_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField14_1
        '
        Me.txtField14_1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField14_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField14_1.Location = New System.Drawing.Point(354, 609)
        Me.txtField14_1.Name = "txtField14_1"
        Me.txtField14_1.Size = New System.Drawing.Size(70, 19)
        Me.txtField14_1.TabIndex = 307
        Me.txtField14_1.Tag = Nothing
        Me.txtField14_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField12_4Code
        '
        Me.txtField12_4Code.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField12_4Code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField12_4Code.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField12_4Code.Location = New System.Drawing.Point(630, 665)
        Me.txtField12_4Code.Name = "txtField12_4Code"
        Me.txtField12_4Code.NumericInput = False
        Me.txtField12_4Code.Size = New System.Drawing.Size(34, 19)
        Me.txtField12_4Code.TabIndex = 306
        Me.txtField12_4Code.Tag = Nothing
        '
        'txtField12_3Code
        '
        Me.txtField12_3Code.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField12_3Code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField12_3Code.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField12_3Code.Location = New System.Drawing.Point(630, 626)
        Me.txtField12_3Code.Name = "txtField12_3Code"
        Me.txtField12_3Code.NumericInput = False
        Me.txtField12_3Code.Size = New System.Drawing.Size(34, 19)
        Me.txtField12_3Code.TabIndex = 305
        Me.txtField12_3Code.Tag = Nothing
        '
        'txtField12_2Code
        '
        Me.txtField12_2Code.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField12_2Code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField12_2Code.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField12_2Code.Location = New System.Drawing.Point(630, 594)
        Me.txtField12_2Code.Name = "txtField12_2Code"
        Me.txtField12_2Code.NumericInput = False
        Me.txtField12_2Code.Size = New System.Drawing.Size(34, 19)
        Me.txtField12_2Code.TabIndex = 304
        Me.txtField12_2Code.Tag = Nothing
        '
        'txtField12_1Code
        '
        Me.txtField12_1Code.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField12_1Code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField12_1Code.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField12_1Code.Location = New System.Drawing.Point(630, 563)
        Me.txtField12_1Code.Name = "txtField12_1Code"
        Me.txtField12_1Code.NumericInput = False
        Me.txtField12_1Code.Size = New System.Drawing.Size(34, 19)
        Me.txtField12_1Code.TabIndex = 303
        Me.txtField12_1Code.Tag = Nothing
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.Enabled = False
        Me.TextBox3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(643, 780)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox3.MaxLength = 20
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(151, 20)
        Me.TextBox3.TabIndex = 302
        Me.TextBox3.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(630, 129)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.MaxLength = 20
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(144, 20)
        Me.TextBox1.TabIndex = 288
        Me.TextBox1.TabStop = False
        '
        'txtField14_3Code
        '
        Me.txtField14_3Code.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField14_3Code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField14_3Code.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField14_3Code.Location = New System.Drawing.Point(263, 647)
        Me.txtField14_3Code.Name = "txtField14_3Code"
        Me.txtField14_3Code.NumericInput = False
        Me.txtField14_3Code.Size = New System.Drawing.Size(85, 19)
        Me.txtField14_3Code.TabIndex = 287
        Me.txtField14_3Code.Tag = Nothing
        '
        'txtField14_4Code
        '
        Me.txtField14_4Code.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField14_4Code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField14_4Code.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField14_4Code.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField14_4Code.Location = New System.Drawing.Point(263, 684)
        Me.txtField14_4Code.Name = "txtField14_4Code"
        Me.txtField14_4Code.NumericInput = False
        Me.txtField14_4Code.Size = New System.Drawing.Size(85, 19)
        Me.txtField14_4Code.TabIndex = 286
        Me.txtField14_4Code.Tag = Nothing
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox3.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(368, 582)
        Me.CheckBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 285
        Me.CheckBox3.TabStop = False
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox2.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(311, 582)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 284
        Me.CheckBox2.TabStop = False
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.SystemColors.Window
        Me.CheckBox1.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(260, 582)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 283
        Me.CheckBox1.TabStop = False
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'txtField12_3
        '
        Me.txtField12_3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField12_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField12_3.Location = New System.Drawing.Point(683, 626)
        Me.txtField12_3.Name = "txtField12_3"
        Me.txtField12_3.Size = New System.Drawing.Size(92, 19)
        Me.txtField12_3.TabIndex = 282
        Me.txtField12_3.Tag = Nothing
        Me.txtField12_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField14_2Code
        '
        Me.txtField14_2Code.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField14_2Code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField14_2Code.Location = New System.Drawing.Point(263, 628)
        Me.txtField14_2Code.Name = "txtField14_2Code"
        Me.txtField14_2Code.NumericInput = False
        Me.txtField14_2Code.Size = New System.Drawing.Size(85, 19)
        Me.txtField14_2Code.TabIndex = 281
        Me.txtField14_2Code.Tag = Nothing
        '
        'txtField12_2
        '
        Me.txtField12_2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField12_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField12_2.Location = New System.Drawing.Point(683, 594)
        Me.txtField12_2.Name = "txtField12_2"
        Me.txtField12_2.Size = New System.Drawing.Size(92, 19)
        Me.txtField12_2.TabIndex = 280
        Me.txtField12_2.Tag = Nothing
        Me.txtField12_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField14_1Code
        '
        Me.txtField14_1Code.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField14_1Code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField14_1Code.Location = New System.Drawing.Point(263, 609)
        Me.txtField14_1Code.Name = "txtField14_1Code"
        Me.txtField14_1Code.NumericInput = False
        Me.txtField14_1Code.Size = New System.Drawing.Size(85, 19)
        Me.txtField14_1Code.TabIndex = 279
        Me.txtField14_1Code.Tag = Nothing
        '
        'txtField12_1
        '
        Me.txtField12_1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField12_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField12_1.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField12_1.Location = New System.Drawing.Point(683, 565)
        Me.txtField12_1.Name = "txtField12_1"
        Me.txtField12_1.Size = New System.Drawing.Size(92, 19)
        Me.txtField12_1.TabIndex = 278
        Me.txtField12_1.Tag = Nothing
        Me.txtField12_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField12_4
        '
        Me.txtField12_4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField12_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField12_4.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField12_4.Location = New System.Drawing.Point(683, 666)
        Me.txtField12_4.Name = "txtField12_4"
        Me.txtField12_4.Size = New System.Drawing.Size(92, 19)
        Me.txtField12_4.TabIndex = 277
        Me.txtField12_4.Tag = Nothing
        Me.txtField12_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField11
        '
        Me.txtField11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField11.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField11.Location = New System.Drawing.Point(264, 548)
        Me.txtField11.Name = "txtField11"
        Me.txtField11.Size = New System.Drawing.Size(124, 19)
        Me.txtField11.TabIndex = 276
        Me.txtField11.Tag = Nothing
        Me.txtField11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField10
        '
        Me.txtField10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField10.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField10.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField10.Location = New System.Drawing.Point(642, 529)
        Me.txtField10.Name = "txtField10"
        Me.txtField10.Size = New System.Drawing.Size(124, 19)
        Me.txtField10.TabIndex = 275
        Me.txtField10.Tag = Nothing
        Me.txtField10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField8
        '
        Me.txtField8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField8.Location = New System.Drawing.Point(642, 495)
        Me.txtField8.Name = "txtField8"
        Me.txtField8.Size = New System.Drawing.Size(124, 19)
        Me.txtField8.TabIndex = 274
        Me.txtField8.Tag = Nothing
        Me.txtField8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField7
        '
        Me.txtField7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField7.Location = New System.Drawing.Point(264, 495)
        Me.txtField7.Name = "txtField7"
        Me.txtField7.Size = New System.Drawing.Size(123, 19)
        Me.txtField7.TabIndex = 273
        Me.txtField7.Tag = Nothing
        Me.txtField7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField6
        '
        Me.txtField6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField6.Location = New System.Drawing.Point(642, 461)
        Me.txtField6.Name = "txtField6"
        Me.txtField6.Size = New System.Drawing.Size(124, 19)
        Me.txtField6.TabIndex = 262
        Me.txtField6.Tag = Nothing
        Me.txtField6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField5
        '
        Me.txtField5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField5.Location = New System.Drawing.Point(264, 461)
        Me.txtField5.Name = "txtField5"
        Me.txtField5.Size = New System.Drawing.Size(123, 19)
        Me.txtField5.TabIndex = 261
        Me.txtField5.Tag = Nothing
        Me.txtField5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField4
        '
        Me.txtField4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField4.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField4.Location = New System.Drawing.Point(642, 427)
        Me.txtField4.Name = "txtField4"
        Me.txtField4.Size = New System.Drawing.Size(124, 19)
        Me.txtField4.TabIndex = 260
        Me.txtField4.Tag = Nothing
        Me.txtField4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField3
        '
        Me.txtField3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField3.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField3.Location = New System.Drawing.Point(264, 427)
        Me.txtField3.Name = "txtField3"
        Me.txtField3.Size = New System.Drawing.Size(124, 19)
        Me.txtField3.TabIndex = 259
        Me.txtField3.Tag = Nothing
        Me.txtField3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField2
        '
        Me.txtField2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField2.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField2.Location = New System.Drawing.Point(642, 393)
        Me.txtField2.Name = "txtField2"
        Me.txtField2.Size = New System.Drawing.Size(124, 19)
        Me.txtField2.TabIndex = 258
        Me.txtField2.Tag = Nothing
        Me.txtField2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtField1
        '
        Me.txtField1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtField1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtField1.DisplayFormat.Inherit = CType(204, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField1.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtField1.Location = New System.Drawing.Point(263, 393)
        Me.txtField1.Name = "txtField1"
        Me.txtField1.Size = New System.Drawing.Size(124, 19)
        Me.txtField1.TabIndex = 257
        Me.txtField1.Tag = Nothing
        Me.txtField1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEmployeeAddress2
        '
        Me.txtEmployeeAddress2.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployeeAddress2.Enabled = False
        Me.txtEmployeeAddress2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeAddress2.Location = New System.Drawing.Point(438, 319)
        Me.txtEmployeeAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployeeAddress2.MaxLength = 20
        Me.txtEmployeeAddress2.Name = "txtEmployeeAddress2"
        Me.txtEmployeeAddress2.ReadOnly = True
        Me.txtEmployeeAddress2.Size = New System.Drawing.Size(319, 20)
        Me.txtEmployeeAddress2.TabIndex = 271
        Me.txtEmployeeAddress2.TabStop = False
        '
        'txtEmployeeAddress1
        '
        Me.txtEmployeeAddress1.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployeeAddress1.Enabled = False
        Me.txtEmployeeAddress1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeAddress1.Location = New System.Drawing.Point(438, 299)
        Me.txtEmployeeAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployeeAddress1.MaxLength = 20
        Me.txtEmployeeAddress1.Name = "txtEmployeeAddress1"
        Me.txtEmployeeAddress1.ReadOnly = True
        Me.txtEmployeeAddress1.Size = New System.Drawing.Size(319, 20)
        Me.txtEmployeeAddress1.TabIndex = 270
        Me.txtEmployeeAddress1.TabStop = False
        '
        'txtControlNumber
        '
        Me.txtControlNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtControlNumber.Enabled = False
        Me.txtControlNumber.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtControlNumber.Location = New System.Drawing.Point(448, 129)
        Me.txtControlNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.txtControlNumber.MaxLength = 20
        Me.txtControlNumber.Name = "txtControlNumber"
        Me.txtControlNumber.ReadOnly = True
        Me.txtControlNumber.Size = New System.Drawing.Size(47, 20)
        Me.txtControlNumber.TabIndex = 268
        Me.txtControlNumber.TabStop = False
        '
        'txtEmployerAddress3
        '
        Me.txtEmployerAddress3.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployerAddress3.Enabled = False
        Me.txtEmployerAddress3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployerAddress3.Location = New System.Drawing.Point(53, 181)
        Me.txtEmployerAddress3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployerAddress3.MaxLength = 20
        Me.txtEmployerAddress3.Name = "txtEmployerAddress3"
        Me.txtEmployerAddress3.ReadOnly = True
        Me.txtEmployerAddress3.Size = New System.Drawing.Size(319, 20)
        Me.txtEmployerAddress3.TabIndex = 267
        Me.txtEmployerAddress3.TabStop = False
        '
        'txtEmployerAddress2
        '
        Me.txtEmployerAddress2.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployerAddress2.Enabled = False
        Me.txtEmployerAddress2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployerAddress2.Location = New System.Drawing.Point(53, 160)
        Me.txtEmployerAddress2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployerAddress2.MaxLength = 20
        Me.txtEmployerAddress2.Name = "txtEmployerAddress2"
        Me.txtEmployerAddress2.ReadOnly = True
        Me.txtEmployerAddress2.Size = New System.Drawing.Size(319, 20)
        Me.txtEmployerAddress2.TabIndex = 266
        Me.txtEmployerAddress2.TabStop = False
        '
        'txtEmployerAddress1
        '
        Me.txtEmployerAddress1.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployerAddress1.Enabled = False
        Me.txtEmployerAddress1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployerAddress1.Location = New System.Drawing.Point(53, 139)
        Me.txtEmployerAddress1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployerAddress1.MaxLength = 20
        Me.txtEmployerAddress1.Name = "txtEmployerAddress1"
        Me.txtEmployerAddress1.ReadOnly = True
        Me.txtEmployerAddress1.Size = New System.Drawing.Size(319, 20)
        Me.txtEmployerAddress1.TabIndex = 265
        Me.txtEmployerAddress1.TabStop = False
        '
        'txtEmployerName
        '
        Me.txtEmployerName.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployerName.Enabled = False
        Me.txtEmployerName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployerName.Location = New System.Drawing.Point(53, 118)
        Me.txtEmployerName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployerName.MaxLength = 20
        Me.txtEmployerName.Name = "txtEmployerName"
        Me.txtEmployerName.ReadOnly = True
        Me.txtEmployerName.Size = New System.Drawing.Size(319, 20)
        Me.txtEmployerName.TabIndex = 264
        Me.txtEmployerName.TabStop = False
        '
        'txtFederalID
        '
        Me.txtFederalID.BackColor = System.Drawing.SystemColors.Window
        Me.txtFederalID.Enabled = False
        Me.txtFederalID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFederalID.Location = New System.Drawing.Point(53, 246)
        Me.txtFederalID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFederalID.MaxLength = 20
        Me.txtFederalID.Name = "txtFederalID"
        Me.txtFederalID.ReadOnly = True
        Me.txtFederalID.Size = New System.Drawing.Size(152, 20)
        Me.txtFederalID.TabIndex = 263
        Me.txtFederalID.TabStop = False
        '
        'txtEmployeeAddress3
        '
        Me.txtEmployeeAddress3.BackColor = System.Drawing.SystemColors.Window
        Me.txtEmployeeAddress3.Enabled = False
        Me.txtEmployeeAddress3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeAddress3.ForeColor = System.Drawing.Color.Black
        Me.txtEmployeeAddress3.Location = New System.Drawing.Point(438, 339)
        Me.txtEmployeeAddress3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtEmployeeAddress3.MaxLength = 20
        Me.txtEmployeeAddress3.Name = "txtEmployeeAddress3"
        Me.txtEmployeeAddress3.Size = New System.Drawing.Size(319, 20)
        Me.txtEmployeeAddress3.TabIndex = 256
        '
        'C1PictureBox1
        '
        Me.C1PictureBox1.BackgroundImage = My.Resources.Resources.fw2c_26
        Me.C1PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.C1PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.C1PictureBox1.Name = "C1PictureBox1"
        Me.C1PictureBox1.Size = New System.Drawing.Size(831, 1100)
        Me.C1PictureBox1.TabIndex = 216
        Me.C1PictureBox1.TabStop = False
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Enabled = False
        Me.RadioButton7.Location = New System.Drawing.Point(35, 285)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(71, 19)
        Me.RadioButton7.TabIndex = 10
        Me.RadioButton7.Text = "Page 6/6"
        Me.RadioButton7.UseVisualStyleBackColor = True
        Me.RadioButton7.Visible = False
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(35, 260)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(62, 19)
        Me.RadioButton6.TabIndex = 9
        Me.RadioButton6.Text = "Page 5"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(35, 235)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(62, 19)
        Me.RadioButton5.TabIndex = 8
        Me.RadioButton5.Text = "Page 4"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(35, 210)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(64, 19)
        Me.RadioButton4.TabIndex = 7
        Me.RadioButton4.Text = "Page 3"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(35, 185)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(63, 19)
        Me.RadioButton3.TabIndex = 6
        Me.RadioButton3.Text = "Page 2"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(35, 160)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(63, 19)
        Me.RadioButton2.TabIndex = 5
        Me.RadioButton2.Text = "Page 1"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(35, 135)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(62, 19)
        Me.RadioButton1.TabIndex = 4
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Page 0"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'ActPrint
        '
        Me.ActPrint.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActPrint.Location = New System.Drawing.Point(15, 13)
        Me.ActPrint.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.ActPrint.Name = "ActPrint"
        Me.ActPrint.Size = New System.Drawing.Size(110, 35)
        Me.ActPrint.TabIndex = 0
        Me.ActPrint.Text = "Print"
        Me.ActPrint.UseVisualStyleBackColor = True
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(15, 56)
        Me.ActCancel.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.ActCancel.Name = "ActCancel"
        Me.ActCancel.Size = New System.Drawing.Size(110, 35)
        Me.ActCancel.TabIndex = 3
        Me.ActCancel.Text = "Cancel"
        Me.ActCancel.UseVisualStyleBackColor = True
        '
        'C1PdfDocument1
        '
        Me.C1PdfDocument1.RotateAngle = 0.0!
        Me.C1PdfDocument1.UseFileCaching = False
        '
        'PR_W2c_26
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = Me.ActCancel
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(992, 669)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PR_W2c_26"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PR_W2c_26"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.txtField20_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField20_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField19_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField19_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField18_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField18_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField17_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField17_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField16_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField16_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField15_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField15_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGrid6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField14_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField14_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField14_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField14_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField12_4Code, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField12_3Code, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField12_2Code, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField12_1Code, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField14_3Code, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField14_4Code, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField12_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField14_2Code, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField12_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField14_1Code, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField12_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField12_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtField1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
