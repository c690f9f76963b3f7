Imports StringProtection

Partial Class PR_GTNEntries
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PR_GTNEntries))
        Me.ActOk = New C1.Win.C1Input.C1Button()
        Me.ActCancel = New C1.Win.C1Input.C1Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.C1FlexGrid6 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.C1DockingTab1 = New C1.Win.C1Command.C1DockingTab()
        Me.C1DockingTabPage3 = New C1.Win.C1Command.C1DockingTabPage()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.ActSelect = New C1.Win.C1Input.C1Button()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.cmbSortOrder = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.C1DockingTabPage1 = New C1.Win.C1Command.C1DockingTabPage()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.C1DockingTabPage2 = New C1.Win.C1Command.C1DockingTabPage()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.C1FlexGrid8 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1FlexGrid7 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.C1DateEdit4 = New C1.Win.C1Input.C1DateEdit()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.C1FlexGrid5 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1DateEdit3 = New C1.Win.C1Input.C1DateEdit()
        Me.C1DateEdit2 = New C1.Win.C1Input.C1DateEdit()
        Me.C1DateEdit1 = New C1.Win.C1Input.C1DateEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.C1FlexGrid3 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1FlexGrid2 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.C1FlexGrid4 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1FlexGrid1 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.C1FlexGrid6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab1.SuspendLayout()
        Me.C1DockingTabPage3.SuspendLayout()
        Me.C1DockingTabPage1.SuspendLayout()
        Me.C1DockingTabPage2.SuspendLayout()
        CType(Me.C1FlexGrid8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DateEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DateEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ActOk
        '
        Me.ActOk.Font = New System.Drawing.Font(StringStore.Decode(987130), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActOk.Location = New System.Drawing.Point(914, 567)
        Me.ActOk.Margin = New System.Windows.Forms.Padding(4)
        Me.ActOk.Name = StringStore.Decode(987174)
        Me.ActOk.Size = New System.Drawing.Size(110, 35)
        Me.ActOk.TabIndex = 1
        Me.ActOk.Text = StringStore.Decode(987188)
        Me.ActOk.UseVisualStyleBackColor = True
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font(StringStore.Decode(987196), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(1032, 567)
        Me.ActCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.ActCancel.Name = StringStore.Decode(987240)
        Me.ActCancel.Size = New System.Drawing.Size(110, 35)
        Me.ActCancel.TabIndex = 2
        Me.ActCancel.Text = StringStore.Decode(987262)
        Me.ActCancel.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.C1FlexGrid6)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.C1DockingTab1)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.C1FlexGrid5)
        Me.GroupBox1.Controls.Add(Me.C1DateEdit3)
        Me.GroupBox1.Controls.Add(Me.C1DateEdit2)
        Me.GroupBox1.Controls.Add(Me.C1DateEdit1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.C1FlexGrid3)
        Me.GroupBox1.Controls.Add(Me.C1FlexGrid2)
        Me.GroupBox1.Controls.Add(Me.ComboBox4)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.ComboBox2)
        Me.GroupBox1.Controls.Add(Me.C1FlexGrid4)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = StringStore.Decode(987276)
        Me.GroupBox1.Size = New System.Drawing.Size(1130, 548)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'C1FlexGrid6
        '
        Me.C1FlexGrid6.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid6.AutoResize = True
        Me.C1FlexGrid6.BackColor = System.Drawing.Color.Silver
        Me.C1FlexGrid6.ColumnInfo = StringStore.Decode(987298)
        Me.C1FlexGrid6.ExtendLastCol = True
        Me.C1FlexGrid6.Font = New System.Drawing.Font(StringStore.Decode(987480), 9.0!)
        Me.C1FlexGrid6.Location = New System.Drawing.Point(431, 18)
        Me.C1FlexGrid6.Name = StringStore.Decode(987524)
        Me.C1FlexGrid6.Rows.Count = 1
        Me.C1FlexGrid6.Rows.DefaultSize = 20
        Me.C1FlexGrid6.Rows.Fixed = 0
        Me.C1FlexGrid6.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid6.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Column
        Me.C1FlexGrid6.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.C1FlexGrid6.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Rows
        Me.C1FlexGrid6.Size = New System.Drawing.Size(401, 24)
        Me.C1FlexGrid6.StyleInfo = resources.GetString(StringStore.Decode(987550))
        Me.C1FlexGrid6.TabIndex = 237
        Me.C1FlexGrid6.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Font = New System.Drawing.Font(StringStore.Decode(987596), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(955, 22)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = StringStore.Decode(987640)
        Me.CheckBox1.Size = New System.Drawing.Size(168, 20)
        Me.CheckBox1.TabIndex = 236
        Me.CheckBox1.Text = StringStore.Decode(987662)
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'C1DockingTab1
        '
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage3)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage1)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage2)
        Me.C1DockingTab1.Location = New System.Drawing.Point(6, 226)
        Me.C1DockingTab1.Name = StringStore.Decode(987710)
        Me.C1DockingTab1.SelectedIndex = 2
        Me.C1DockingTab1.Size = New System.Drawing.Size(338, 315)
        Me.C1DockingTab1.TabIndex = 235
        Me.C1DockingTab1.TabsCanFocus = False
        Me.C1DockingTab1.TabsSpacing = 5
        Me.C1DockingTab1.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2007
        Me.C1DockingTab1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1DockingTabPage3
        '
        Me.C1DockingTabPage3.Controls.Add(Me.CheckBox4)
        Me.C1DockingTabPage3.Controls.Add(Me.CheckBox2)
        Me.C1DockingTabPage3.Controls.Add(Me.ActSelect)
        Me.C1DockingTabPage3.Controls.Add(Me.RadioButton4)
        Me.C1DockingTabPage3.Controls.Add(Me.RadioButton3)
        Me.C1DockingTabPage3.Controls.Add(Me.TextBox11)
        Me.C1DockingTabPage3.Controls.Add(Me.RadioButton2)
        Me.C1DockingTabPage3.Controls.Add(Me.RadioButton1)
        Me.C1DockingTabPage3.Controls.Add(Me.CheckBox5)
        Me.C1DockingTabPage3.Controls.Add(Me.CheckBox3)
        Me.C1DockingTabPage3.Controls.Add(Me.cmbSortOrder)
        Me.C1DockingTabPage3.Controls.Add(Me.Label23)
        Me.C1DockingTabPage3.Location = New System.Drawing.Point(1, 25)
        Me.C1DockingTabPage3.Name = StringStore.Decode(987740)
        Me.C1DockingTabPage3.Size = New System.Drawing.Size(336, 289)
        Me.C1DockingTabPage3.TabIndex = 2
        Me.C1DockingTabPage3.Text = StringStore.Decode(987778)
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox4.Font = New System.Drawing.Font(StringStore.Decode(987806), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.Location = New System.Drawing.Point(51, 98)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox4.Name = StringStore.Decode(987850)
        Me.CheckBox4.Size = New System.Drawing.Size(222, 19)
        Me.CheckBox4.TabIndex = 136
        Me.CheckBox4.Text = StringStore.Decode(987872)
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Font = New System.Drawing.Font(StringStore.Decode(987944), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(51, 72)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox2.Name = StringStore.Decode(987988)
        Me.CheckBox2.Size = New System.Drawing.Size(170, 19)
        Me.CheckBox2.TabIndex = 135
        Me.CheckBox2.Text = StringStore.Decode(988010)
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'ActSelect
        '
        Me.ActSelect.Enabled = False
        Me.ActSelect.Font = New System.Drawing.Font(StringStore.Decode(988064), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActSelect.Location = New System.Drawing.Point(279, 251)
        Me.ActSelect.Margin = New System.Windows.Forms.Padding(2)
        Me.ActSelect.Name = StringStore.Decode(988108)
        Me.ActSelect.Size = New System.Drawing.Size(38, 21)
        Me.ActSelect.TabIndex = 134
        Me.ActSelect.Text = StringStore.Decode(988130)
        Me.ActSelect.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton4.Enabled = False
        Me.RadioButton4.Font = New System.Drawing.Font(StringStore.Decode(988140), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton4.Location = New System.Drawing.Point(20, 225)
        Me.RadioButton4.Name = StringStore.Decode(988184)
        Me.RadioButton4.Size = New System.Drawing.Size(209, 19)
        Me.RadioButton4.TabIndex = 34
        Me.RadioButton4.Text = StringStore.Decode(988212)
        Me.RadioButton4.UseVisualStyleBackColor = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton3.Location = New System.Drawing.Point(20, 199)
        Me.RadioButton3.Name = StringStore.Decode(988286)
        Me.RadioButton3.Size = New System.Drawing.Size(154, 19)
        Me.RadioButton3.TabIndex = 33
        Me.RadioButton3.Text = StringStore.Decode(988314)
        Me.RadioButton3.UseVisualStyleBackColor = False
        '
        'TextBox11
        '
        Me.TextBox11.Enabled = False
        Me.TextBox11.Location = New System.Drawing.Point(20, 251)
        Me.TextBox11.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox11.Name = StringStore.Decode(988364)
        Me.TextBox11.Size = New System.Drawing.Size(255, 21)
        Me.TextBox11.TabIndex = 132
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton2.Font = New System.Drawing.Font(StringStore.Decode(988386), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(20, 124)
        Me.RadioButton2.Name = StringStore.Decode(988430)
        Me.RadioButton2.Size = New System.Drawing.Size(212, 19)
        Me.RadioButton2.TabIndex = 32
        Me.RadioButton2.Text = StringStore.Decode(988458)
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(20, 20)
        Me.RadioButton1.Name = StringStore.Decode(988522)
        Me.RadioButton1.Size = New System.Drawing.Size(195, 19)
        Me.RadioButton1.TabIndex = 31
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = StringStore.Decode(988550)
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox5.Font = New System.Drawing.Font(StringStore.Decode(988608), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.Location = New System.Drawing.Point(51, 46)
        Me.CheckBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox5.Name = StringStore.Decode(988652)
        Me.CheckBox5.Size = New System.Drawing.Size(204, 19)
        Me.CheckBox5.TabIndex = 28
        Me.CheckBox5.Text = StringStore.Decode(988674)
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Location = New System.Drawing.Point(51, 173)
        Me.CheckBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox3.Name = StringStore.Decode(988736)
        Me.CheckBox3.Size = New System.Drawing.Size(266, 19)
        Me.CheckBox3.TabIndex = 26
        Me.CheckBox3.Text = StringStore.Decode(988758)
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'cmbSortOrder
        '
        Me.cmbSortOrder.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSortOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSortOrder.FormattingEnabled = True
        Me.cmbSortOrder.Location = New System.Drawing.Point(128, 147)
        Me.cmbSortOrder.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbSortOrder.Name = StringStore.Decode(988844)
        Me.cmbSortOrder.Size = New System.Drawing.Size(176, 23)
        Me.cmbSortOrder.TabIndex = 23
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font(StringStore.Decode(988872), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(48, 150)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = StringStore.Decode(988916)
        Me.Label23.Size = New System.Drawing.Size(72, 16)
        Me.Label23.TabIndex = 24
        Me.Label23.Text = StringStore.Decode(988934)
        '
        'C1DockingTabPage1
        '
        Me.C1DockingTabPage1.Controls.Add(Me.TextBox10)
        Me.C1DockingTabPage1.Controls.Add(Me.TextBox9)
        Me.C1DockingTabPage1.Controls.Add(Me.TextBox8)
        Me.C1DockingTabPage1.Controls.Add(Me.Label22)
        Me.C1DockingTabPage1.Controls.Add(Me.TextBox7)
        Me.C1DockingTabPage1.Controls.Add(Me.Label21)
        Me.C1DockingTabPage1.Controls.Add(Me.TextBox6)
        Me.C1DockingTabPage1.Controls.Add(Me.Label18)
        Me.C1DockingTabPage1.Controls.Add(Me.TextBox5)
        Me.C1DockingTabPage1.Controls.Add(Me.Label19)
        Me.C1DockingTabPage1.Controls.Add(Me.TextBox4)
        Me.C1DockingTabPage1.Controls.Add(Me.Label20)
        Me.C1DockingTabPage1.Location = New System.Drawing.Point(1, 25)
        Me.C1DockingTabPage1.Name = StringStore.Decode(988960)
        Me.C1DockingTabPage1.Size = New System.Drawing.Size(336, 289)
        Me.C1DockingTabPage1.TabIndex = 0
        Me.C1DockingTabPage1.Text = StringStore.Decode(988998)
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox10.Enabled = False
        Me.TextBox10.Font = New System.Drawing.Font(StringStore.Decode(989018), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(246, 131)
        Me.TextBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox10.MaxLength = 20
        Me.TextBox10.Name = StringStore.Decode(989062)
        Me.TextBox10.Size = New System.Drawing.Size(64, 21)
        Me.TextBox10.TabIndex = 249
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox9.Enabled = False
        Me.TextBox9.Font = New System.Drawing.Font(StringStore.Decode(989084), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(174, 131)
        Me.TextBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox9.MaxLength = 20
        Me.TextBox9.Name = StringStore.Decode(989128)
        Me.TextBox9.Size = New System.Drawing.Size(64, 21)
        Me.TextBox9.TabIndex = 248
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox8.Enabled = False
        Me.TextBox8.Font = New System.Drawing.Font(StringStore.Decode(989148), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(102, 131)
        Me.TextBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox8.MaxLength = 20
        Me.TextBox8.Name = StringStore.Decode(989192)
        Me.TextBox8.Size = New System.Drawing.Size(64, 21)
        Me.TextBox8.TabIndex = 247
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font(StringStore.Decode(989212), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(17, 134)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = StringStore.Decode(989256)
        Me.Label22.Size = New System.Drawing.Size(59, 15)
        Me.Label22.TabIndex = 246
        Me.Label22.Text = StringStore.Decode(989274)
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox7.Enabled = False
        Me.TextBox7.Font = New System.Drawing.Font(StringStore.Decode(989298), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(174, 166)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox7.MaxLength = 20
        Me.TextBox7.Name = StringStore.Decode(989342)
        Me.TextBox7.Size = New System.Drawing.Size(136, 21)
        Me.TextBox7.TabIndex = 245
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font(StringStore.Decode(989362), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(17, 169)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = StringStore.Decode(989406)
        Me.Label21.Size = New System.Drawing.Size(113, 15)
        Me.Label21.TabIndex = 244
        Me.Label21.Text = StringStore.Decode(989424)
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox6.Enabled = False
        Me.TextBox6.Font = New System.Drawing.Font(StringStore.Decode(989464), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(14, 89)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox6.MaxLength = 20
        Me.TextBox6.Name = StringStore.Decode(989508)
        Me.TextBox6.Size = New System.Drawing.Size(318, 21)
        Me.TextBox6.TabIndex = 243
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font(StringStore.Decode(989528), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(11, 11)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = StringStore.Decode(989572)
        Me.Label18.Size = New System.Drawing.Size(119, 15)
        Me.Label18.TabIndex = 238
        Me.Label18.Text = StringStore.Decode(989590)
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox5.Enabled = False
        Me.TextBox5.Font = New System.Drawing.Font(StringStore.Decode(989632), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(155, 38)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox5.MaxLength = 20
        Me.TextBox5.Name = StringStore.Decode(989676)
        Me.TextBox5.Size = New System.Drawing.Size(125, 21)
        Me.TextBox5.TabIndex = 242
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font(StringStore.Decode(989696), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(12, 41)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = StringStore.Decode(989740)
        Me.Label19.Size = New System.Drawing.Size(118, 15)
        Me.Label19.TabIndex = 239
        Me.Label19.Text = StringStore.Decode(989758)
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox4.Enabled = False
        Me.TextBox4.Font = New System.Drawing.Font(StringStore.Decode(989798), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(155, 9)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox4.MaxLength = 20
        Me.TextBox4.Name = StringStore.Decode(989842)
        Me.TextBox4.Size = New System.Drawing.Size(59, 21)
        Me.TextBox4.TabIndex = 241
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font(StringStore.Decode(989862), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(10, 70)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = StringStore.Decode(989906)
        Me.Label20.Size = New System.Drawing.Size(91, 15)
        Me.Label20.TabIndex = 240
        Me.Label20.Text = StringStore.Decode(989924)
        '
        'C1DockingTabPage2
        '
        Me.C1DockingTabPage2.Controls.Add(Me.TextBox3)
        Me.C1DockingTabPage2.Controls.Add(Me.Label9)
        Me.C1DockingTabPage2.Controls.Add(Me.Label16)
        Me.C1DockingTabPage2.Controls.Add(Me.C1FlexGrid8)
        Me.C1DockingTabPage2.Controls.Add(Me.C1FlexGrid7)
        Me.C1DockingTabPage2.Controls.Add(Me.ComboBox7)
        Me.C1DockingTabPage2.Controls.Add(Me.ComboBox6)
        Me.C1DockingTabPage2.Controls.Add(Me.ComboBox9)
        Me.C1DockingTabPage2.Controls.Add(Me.Label14)
        Me.C1DockingTabPage2.Controls.Add(Me.Label13)
        Me.C1DockingTabPage2.Controls.Add(Me.Label12)
        Me.C1DockingTabPage2.Controls.Add(Me.Label11)
        Me.C1DockingTabPage2.Controls.Add(Me.C1DateEdit4)
        Me.C1DockingTabPage2.Controls.Add(Me.TextBox21)
        Me.C1DockingTabPage2.Controls.Add(Me.TextBox20)
        Me.C1DockingTabPage2.Controls.Add(Me.Label17)
        Me.C1DockingTabPage2.Controls.Add(Me.ComboBox16)
        Me.C1DockingTabPage2.Controls.Add(Me.Label32)
        Me.C1DockingTabPage2.Controls.Add(Me.ComboBox3)
        Me.C1DockingTabPage2.Controls.Add(Me.ComboBox5)
        Me.C1DockingTabPage2.Controls.Add(Me.Label10)
        Me.C1DockingTabPage2.Controls.Add(Me.ComboBox1)
        Me.C1DockingTabPage2.Controls.Add(Me.Label15)
        Me.C1DockingTabPage2.Location = New System.Drawing.Point(1, 25)
        Me.C1DockingTabPage2.Name = StringStore.Decode(989956)
        Me.C1DockingTabPage2.Size = New System.Drawing.Size(336, 289)
        Me.C1DockingTabPage2.TabIndex = 1
        Me.C1DockingTabPage2.Text = StringStore.Decode(989994)
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.Enabled = False
        Me.TextBox3.Font = New System.Drawing.Font(StringStore.Decode(990024), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(221, 176)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox3.MaxLength = 20
        Me.TextBox3.Name = StringStore.Decode(990068)
        Me.TextBox3.Size = New System.Drawing.Size(100, 21)
        Me.TextBox3.TabIndex = 245
        Me.TextBox3.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(4, 259)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = StringStore.Decode(990088)
        Me.Label9.Size = New System.Drawing.Size(105, 15)
        Me.Label9.TabIndex = 244
        Me.Label9.Text = StringStore.Decode(990104)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(4, 232)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = StringStore.Decode(990142)
        Me.Label16.Size = New System.Drawing.Size(72, 15)
        Me.Label16.TabIndex = 243
        Me.Label16.Text = StringStore.Decode(990160)
        '
        'C1FlexGrid8
        '
        Me.C1FlexGrid8.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid8.AllowEditing = False
        Me.C1FlexGrid8.AutoResize = True
        Me.C1FlexGrid8.BackColor = System.Drawing.Color.Silver
        Me.C1FlexGrid8.ColumnInfo = StringStore.Decode(990186)
        Me.C1FlexGrid8.ExtendLastCol = True
        Me.C1FlexGrid8.Font = New System.Drawing.Font(StringStore.Decode(990234), 9.0!)
        Me.C1FlexGrid8.Location = New System.Drawing.Point(148, 254)
        Me.C1FlexGrid8.Name = StringStore.Decode(990278)
        Me.C1FlexGrid8.Rows.Count = 1
        Me.C1FlexGrid8.Rows.DefaultSize = 20
        Me.C1FlexGrid8.Rows.Fixed = 0
        Me.C1FlexGrid8.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid8.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.C1FlexGrid8.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.C1FlexGrid8.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Rows
        Me.C1FlexGrid8.Size = New System.Drawing.Size(173, 24)
        Me.C1FlexGrid8.StyleInfo = resources.GetString(StringStore.Decode(990304))
        Me.C1FlexGrid8.TabIndex = 242
        Me.C1FlexGrid8.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'C1FlexGrid7
        '
        Me.C1FlexGrid7.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid7.AllowEditing = False
        Me.C1FlexGrid7.AutoResize = True
        Me.C1FlexGrid7.BackColor = System.Drawing.Color.Silver
        Me.C1FlexGrid7.ColumnInfo = StringStore.Decode(990350)
        Me.C1FlexGrid7.ExtendLastCol = True
        Me.C1FlexGrid7.Font = New System.Drawing.Font(StringStore.Decode(990398), 9.0!)
        Me.C1FlexGrid7.Location = New System.Drawing.Point(148, 227)
        Me.C1FlexGrid7.Name = StringStore.Decode(990442)
        Me.C1FlexGrid7.Rows.Count = 1
        Me.C1FlexGrid7.Rows.DefaultSize = 20
        Me.C1FlexGrid7.Rows.Fixed = 0
        Me.C1FlexGrid7.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid7.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.C1FlexGrid7.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.C1FlexGrid7.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Rows
        Me.C1FlexGrid7.Size = New System.Drawing.Size(173, 24)
        Me.C1FlexGrid7.StyleInfo = resources.GetString(StringStore.Decode(990468))
        Me.C1FlexGrid7.TabIndex = 241
        Me.C1FlexGrid7.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'ComboBox7
        '
        Me.ComboBox7.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(148, 201)
        Me.ComboBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox7.Name = StringStore.Decode(990514)
        Me.ComboBox7.Size = New System.Drawing.Size(65, 23)
        Me.ComboBox7.TabIndex = 239
        '
        'ComboBox6
        '
        Me.ComboBox6.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(148, 175)
        Me.ComboBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox6.Name = StringStore.Decode(990536)
        Me.ComboBox6.Size = New System.Drawing.Size(65, 23)
        Me.ComboBox6.TabIndex = 238
        '
        'ComboBox9
        '
        Me.ComboBox9.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Location = New System.Drawing.Point(148, 149)
        Me.ComboBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox9.Name = StringStore.Decode(990558)
        Me.ComboBox9.Size = New System.Drawing.Size(65, 23)
        Me.ComboBox9.TabIndex = 237
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(4, 205)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = StringStore.Decode(990580)
        Me.Label14.Size = New System.Drawing.Size(125, 15)
        Me.Label14.TabIndex = 236
        Me.Label14.Text = StringStore.Decode(990598)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(4, 179)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = StringStore.Decode(990640)
        Me.Label13.Size = New System.Drawing.Size(102, 15)
        Me.Label13.TabIndex = 235
        Me.Label13.Text = StringStore.Decode(990658)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(4, 153)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = StringStore.Decode(990698)
        Me.Label12.Size = New System.Drawing.Size(106, 15)
        Me.Label12.TabIndex = 234
        Me.Label12.Text = StringStore.Decode(990716)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(4, 92)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = StringStore.Decode(990756)
        Me.Label11.Size = New System.Drawing.Size(116, 15)
        Me.Label11.TabIndex = 233
        Me.Label11.Text = StringStore.Decode(990774)
        '
        'C1DateEdit4
        '
        Me.C1DateEdit4.Calendar.Font = New System.Drawing.Font(StringStore.Decode(990820), 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DateEdit4.EmptyAsNull = True
        Me.C1DateEdit4.FormatType = C1.Win.C1Input.FormatTypeEnum.LongTime
        Me.C1DateEdit4.Location = New System.Drawing.Point(236, 7)
        Me.C1DateEdit4.Name = StringStore.Decode(990864)
        Me.C1DateEdit4.Size = New System.Drawing.Size(97, 20)
        Me.C1DateEdit4.TabIndex = 232
        Me.C1DateEdit4.Tag = Nothing
        Me.C1DateEdit4.Visible = False
        Me.C1DateEdit4.VisualStyle = C1.Win.C1Input.VisualStyle.System
        '
        'TextBox21
        '
        Me.TextBox21.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox21.Enabled = False
        Me.TextBox21.Location = New System.Drawing.Point(278, 120)
        Me.TextBox21.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox21.MaxLength = 2
        Me.TextBox21.Name = StringStore.Decode(990890)
        Me.TextBox21.Size = New System.Drawing.Size(43, 21)
        Me.TextBox21.TabIndex = 111
        Me.TextBox21.Text = StringStore.Decode(990912)
        '
        'TextBox20
        '
        Me.TextBox20.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox20.Enabled = False
        Me.TextBox20.Location = New System.Drawing.Point(233, 120)
        Me.TextBox20.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox20.MaxLength = 2
        Me.TextBox20.Name = StringStore.Decode(990918)
        Me.TextBox20.Size = New System.Drawing.Size(43, 21)
        Me.TextBox20.TabIndex = 110
        Me.TextBox20.Text = StringStore.Decode(990940)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(4, 123)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = StringStore.Decode(990946)
        Me.Label17.Size = New System.Drawing.Size(220, 15)
        Me.Label17.TabIndex = 108
        Me.Label17.Text = StringStore.Decode(990964)
        '
        'ComboBox16
        '
        Me.ComboBox16.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox16.Enabled = False
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Location = New System.Drawing.Point(148, 61)
        Me.ComboBox16.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox16.Name = StringStore.Decode(991040)
        Me.ComboBox16.Size = New System.Drawing.Size(173, 23)
        Me.ComboBox16.TabIndex = 107
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Location = New System.Drawing.Point(4, 65)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = StringStore.Decode(991064)
        Me.Label32.Size = New System.Drawing.Size(130, 15)
        Me.Label32.TabIndex = 106
        Me.Label32.Text = StringStore.Decode(991082)
        '
        'ComboBox3
        '
        Me.ComboBox3.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Enabled = False
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(148, 88)
        Me.ComboBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox3.Name = StringStore.Decode(991132)
        Me.ComboBox3.Size = New System.Drawing.Size(173, 23)
        Me.ComboBox3.TabIndex = 105
        '
        'ComboBox5
        '
        Me.ComboBox5.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(148, 34)
        Me.ComboBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox5.Name = StringStore.Decode(991154)
        Me.ComboBox5.Size = New System.Drawing.Size(173, 23)
        Me.ComboBox5.TabIndex = 104
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(4, 38)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = StringStore.Decode(991176)
        Me.Label10.Size = New System.Drawing.Size(69, 15)
        Me.Label10.TabIndex = 102
        Me.Label10.Text = StringStore.Decode(991194)
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Enabled = False
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(148, 7)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox1.Name = StringStore.Decode(991220)
        Me.ComboBox1.Size = New System.Drawing.Size(81, 23)
        Me.ComboBox1.TabIndex = 78
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(4, 11)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = StringStore.Decode(991242)
        Me.Label15.Size = New System.Drawing.Size(36, 15)
        Me.Label15.TabIndex = 77
        Me.Label15.Text = StringStore.Decode(991260)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font(StringStore.Decode(991274), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(17, 199)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = StringStore.Decode(991318)
        Me.Label8.Size = New System.Drawing.Size(129, 16)
        Me.Label8.TabIndex = 234
        Me.Label8.Text = StringStore.Decode(991334)
        '
        'C1FlexGrid5
        '
        Me.C1FlexGrid5.AllowDelete = True
        Me.C1FlexGrid5.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.Rows
        Me.C1FlexGrid5.AllowEditing = False
        Me.C1FlexGrid5.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid5.ColumnInfo = resources.GetString(StringStore.Decode(991374))
        Me.C1FlexGrid5.ExtendLastCol = True
        Me.C1FlexGrid5.Font = New System.Drawing.Font(StringStore.Decode(991422), 9.0!)
        Me.C1FlexGrid5.Location = New System.Drawing.Point(351, 50)
        Me.C1FlexGrid5.Margin = New System.Windows.Forms.Padding(4)
        Me.C1FlexGrid5.Name = StringStore.Decode(991466)
        Me.C1FlexGrid5.Rows.Count = 1
        Me.C1FlexGrid5.Rows.DefaultSize = 20
        Me.C1FlexGrid5.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.C1FlexGrid5.Size = New System.Drawing.Size(772, 213)
        Me.C1FlexGrid5.StyleInfo = resources.GetString(StringStore.Decode(991492))
        Me.C1FlexGrid5.TabIndex = 6
        Me.C1FlexGrid5.TabStop = False
        '
        'C1DateEdit3
        '
        Me.C1DateEdit3.Calendar.Font = New System.Drawing.Font(StringStore.Decode(991538), 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DateEdit3.FormatType = C1.Win.C1Input.FormatTypeEnum.LongTime
        Me.C1DateEdit3.Location = New System.Drawing.Point(178, 166)
        Me.C1DateEdit3.Name = StringStore.Decode(991582)
        Me.C1DateEdit3.Size = New System.Drawing.Size(150, 21)
        Me.C1DateEdit3.TabIndex = 3
        Me.C1DateEdit3.Tag = Nothing
        Me.C1DateEdit3.VisualStyle = C1.Win.C1Input.VisualStyle.System
        '
        'C1DateEdit2
        '
        Me.C1DateEdit2.AcceptsTab = True
        Me.C1DateEdit2.Calendar.Font = New System.Drawing.Font(StringStore.Decode(991608), 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DateEdit2.FormatType = C1.Win.C1Input.FormatTypeEnum.LongTime
        Me.C1DateEdit2.Location = New System.Drawing.Point(178, 136)
        Me.C1DateEdit2.Name = StringStore.Decode(991652)
        Me.C1DateEdit2.Size = New System.Drawing.Size(150, 21)
        Me.C1DateEdit2.TabIndex = 2
        Me.C1DateEdit2.Tag = Nothing
        Me.C1DateEdit2.VisualStyle = C1.Win.C1Input.VisualStyle.System
        '
        'C1DateEdit1
        '
        Me.C1DateEdit1.AcceptsTab = True
        Me.C1DateEdit1.AutoSize = False
        Me.C1DateEdit1.Calendar.Font = New System.Drawing.Font(StringStore.Decode(991678), 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DateEdit1.CurrentTimeZone = False
        Me.C1DateEdit1.DisplayFormat.Inherit = CType(((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat Or C1.Win.C1Input.FormatInfoInheritFlags.NullText) _
            Or C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull) _
            Or C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd) _
            Or C1.Win.C1Input.FormatInfoInheritFlags.NegativeInRed), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.C1DateEdit1.DisplayFormat.TrimStart = True
        Me.C1DateEdit1.EditFormat.Inherit = CType(((((C1.Win.C1Input.FormatInfoInheritFlags.CustomFormat Or C1.Win.C1Input.FormatInfoInheritFlags.NullText) _
            Or C1.Win.C1Input.FormatInfoInheritFlags.EmptyAsNull) _
            Or C1.Win.C1Input.FormatInfoInheritFlags.TrimEnd) _
            Or C1.Win.C1Input.FormatInfoInheritFlags.NegativeInRed), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.C1DateEdit1.EditFormat.TrimStart = True
        Me.C1DateEdit1.FormatType = C1.Win.C1Input.FormatTypeEnum.LongTime
        Me.C1DateEdit1.GMTOffset = System.TimeSpan.Parse(StringStore.Decode(991722))
        Me.C1DateEdit1.Location = New System.Drawing.Point(178, 106)
        Me.C1DateEdit1.Name = StringStore.Decode(991742)
        Me.C1DateEdit1.Size = New System.Drawing.Size(150, 21)
        Me.C1DateEdit1.TabIndex = 1
        Me.C1DateEdit1.Tag = Nothing
        Me.C1DateEdit1.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.UpDown
        Me.C1DateEdit1.VisualStyle = C1.Win.C1Input.VisualStyle.System
        Me.C1DateEdit1.WrapDateTimeFields = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font(StringStore.Decode(991768), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(874, 271)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = StringStore.Decode(991812)
        Me.Label2.Size = New System.Drawing.Size(107, 24)
        Me.Label2.TabIndex = 224
        Me.Label2.Text = StringStore.Decode(991828)
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.Enabled = False
        Me.TextBox2.Font = New System.Drawing.Font(StringStore.Decode(991852), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox2.Location = New System.Drawing.Point(989, 271)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.MaxLength = 20
        Me.TextBox2.Name = StringStore.Decode(991896)
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(134, 24)
        Me.TextBox2.TabIndex = 223
        Me.TextBox2.TabStop = False
        Me.TextBox2.Text = StringStore.Decode(991916)
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'C1FlexGrid3
        '
        Me.C1FlexGrid3.AllowDelete = True
        Me.C1FlexGrid3.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.Rows
        Me.C1FlexGrid3.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid3.ColumnInfo = resources.GetString(StringStore.Decode(991928))
        Me.C1FlexGrid3.ExtendLastCol = True
        Me.C1FlexGrid3.Font = New System.Drawing.Font(StringStore.Decode(991976), 9.0!)
        Me.C1FlexGrid3.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.C1FlexGrid3.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcrossOut
        Me.C1FlexGrid3.Location = New System.Drawing.Point(741, 445)
        Me.C1FlexGrid3.Margin = New System.Windows.Forms.Padding(4)
        Me.C1FlexGrid3.Name = StringStore.Decode(992020)
        Me.C1FlexGrid3.Rows.Count = 1
        Me.C1FlexGrid3.Rows.DefaultSize = 20
        Me.C1FlexGrid3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.C1FlexGrid3.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.C1FlexGrid3.Size = New System.Drawing.Size(382, 96)
        Me.C1FlexGrid3.StyleInfo = resources.GetString(StringStore.Decode(992046))
        Me.C1FlexGrid3.TabIndex = 9
        '
        'C1FlexGrid2
        '
        Me.C1FlexGrid2.AllowDelete = True
        Me.C1FlexGrid2.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.Rows
        Me.C1FlexGrid2.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid2.ColumnInfo = resources.GetString(StringStore.Decode(992092))
        Me.C1FlexGrid2.ExtendLastCol = True
        Me.C1FlexGrid2.Font = New System.Drawing.Font(StringStore.Decode(992140), 9.0!)
        Me.C1FlexGrid2.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.C1FlexGrid2.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcrossOut
        Me.C1FlexGrid2.Location = New System.Drawing.Point(351, 445)
        Me.C1FlexGrid2.Margin = New System.Windows.Forms.Padding(4)
        Me.C1FlexGrid2.Name = StringStore.Decode(992184)
        Me.C1FlexGrid2.Rows.Count = 1
        Me.C1FlexGrid2.Rows.DefaultSize = 20
        Me.C1FlexGrid2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.C1FlexGrid2.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.C1FlexGrid2.Size = New System.Drawing.Size(383, 96)
        Me.C1FlexGrid2.StyleInfo = resources.GetString(StringStore.Decode(992210))
        Me.C1FlexGrid2.TabIndex = 8
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Enabled = False
        Me.ComboBox4.Font = New System.Drawing.Font(StringStore.Decode(992256), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(178, 196)
        Me.ComboBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox4.Name = StringStore.Decode(992300)
        Me.ComboBox4.Size = New System.Drawing.Size(94, 23)
        Me.ComboBox4.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font(StringStore.Decode(992322), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(348, 22)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = StringStore.Decode(992366)
        Me.Label7.Size = New System.Drawing.Size(76, 16)
        Me.Label7.TabIndex = 218
        Me.Label7.Text = StringStore.Decode(992382)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font(StringStore.Decode(992406), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(17, 169)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = StringStore.Decode(992450)
        Me.Label6.Size = New System.Drawing.Size(110, 16)
        Me.Label6.TabIndex = 217
        Me.Label6.Text = StringStore.Decode(992466)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font(StringStore.Decode(992502), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(17, 139)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = StringStore.Decode(992546)
        Me.Label5.Size = New System.Drawing.Size(121, 16)
        Me.Label5.TabIndex = 216
        Me.Label5.Text = StringStore.Decode(992562)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font(StringStore.Decode(992602), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(17, 109)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = StringStore.Decode(992646)
        Me.Label4.Size = New System.Drawing.Size(81, 16)
        Me.Label4.TabIndex = 215
        Me.Label4.Text = StringStore.Decode(992662)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font(StringStore.Decode(992688), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(17, 79)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = StringStore.Decode(992732)
        Me.Label3.Size = New System.Drawing.Size(100, 16)
        Me.Label3.TabIndex = 214
        Me.Label3.Text = StringStore.Decode(992748)
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font(StringStore.Decode(992778), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(17, 42)
        Me.ComboBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox2.Name = StringStore.Decode(992822)
        Me.ComboBox2.Size = New System.Drawing.Size(311, 23)
        Me.ComboBox2.TabIndex = 10
        '
        'C1FlexGrid4
        '
        Me.C1FlexGrid4.AllowDelete = True
        Me.C1FlexGrid4.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid4.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid4.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FlexGrid4.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid4.ClipboardCopyMode = C1.Win.C1FlexGrid.ClipboardCopyModeEnum.DataAndAllHeaders
        Me.C1FlexGrid4.ColumnInfo = resources.GetString(StringStore.Decode(992844))
        Me.C1FlexGrid4.ExtendLastCol = True
        Me.C1FlexGrid4.Font = New System.Drawing.Font(StringStore.Decode(992892), 9.0!)
        Me.C1FlexGrid4.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.C1FlexGrid4.Location = New System.Drawing.Point(351, 303)
        Me.C1FlexGrid4.Margin = New System.Windows.Forms.Padding(4)
        Me.C1FlexGrid4.Name = StringStore.Decode(992936)
        Me.C1FlexGrid4.Rows.Count = 1
        Me.C1FlexGrid4.Rows.DefaultSize = 20
        Me.C1FlexGrid4.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.C1FlexGrid4.Size = New System.Drawing.Size(772, 132)
        Me.C1FlexGrid4.StyleInfo = resources.GetString(StringStore.Decode(992962))
        Me.C1FlexGrid4.TabIndex = 7
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Font = New System.Drawing.Font(StringStore.Decode(993008), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(178, 76)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.MaxLength = 20
        Me.TextBox1.Name = StringStore.Decode(993052)
        Me.TextBox1.Size = New System.Drawing.Size(150, 21)
        Me.TextBox1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font(StringStore.Decode(993072), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 17)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = StringStore.Decode(993116)
        Me.Label1.Size = New System.Drawing.Size(118, 16)
        Me.Label1.TabIndex = 209
        Me.Label1.Text = StringStore.Decode(993132)
        '
        'C1FlexGrid1
        '
        Me.C1FlexGrid1.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid1.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.C1FlexGrid1.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid1.ColumnInfo = resources.GetString(StringStore.Decode(993170))
        Me.C1FlexGrid1.ExtendLastCol = True
        Me.C1FlexGrid1.Font = New System.Drawing.Font(StringStore.Decode(993218), 8.25!)
        Me.C1FlexGrid1.Location = New System.Drawing.Point(753, 566)
        Me.C1FlexGrid1.Name = StringStore.Decode(993262)
        Me.C1FlexGrid1.Rows.Count = 1
        Me.C1FlexGrid1.Rows.DefaultSize = 19
        Me.C1FlexGrid1.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.C1FlexGrid1.Size = New System.Drawing.Size(54, 43)
        Me.C1FlexGrid1.StyleInfo = resources.GetString(StringStore.Decode(993288))
        Me.C1FlexGrid1.TabIndex = 10
        Me.C1FlexGrid1.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font(StringStore.Decode(993334), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(8, 574)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = StringStore.Decode(993378)
        Me.Label24.Size = New System.Drawing.Size(509, 20)
        Me.Label24.TabIndex = 210
        Me.Label24.Text = StringStore.Decode(993396)
        '
        'PR_GTNEntries
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.ActCancel
        Me.CaptionFont = New System.Drawing.Font(StringStore.Decode(993536), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientSize = New System.Drawing.Size(1154, 614)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.C1FlexGrid1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ActCancel)
        Me.Controls.Add(Me.ActOk)
        Me.Font = New System.Drawing.Font(StringStore.Decode(993580), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = StringStore.Decode(993624)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = StringStore.Decode(993654)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.C1FlexGrid6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTab1.ResumeLayout(False)
        Me.C1DockingTabPage3.ResumeLayout(False)
        Me.C1DockingTabPage3.PerformLayout()
        Me.C1DockingTabPage1.ResumeLayout(False)
        Me.C1DockingTabPage1.PerformLayout()
        Me.C1DockingTabPage2.ResumeLayout(False)
        Me.C1DockingTabPage2.PerformLayout()
        CType(Me.C1FlexGrid8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGrid7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DateEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGrid5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DateEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGrid3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGrid4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
