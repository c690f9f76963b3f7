Partial Class PR_NTGEntries
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PR_NTGEntries))
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.C1FlexGrid6 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1FlexGrid3 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1FlexGrid2 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.C1DateEdit3 = New C1.Win.C1Input.C1DateEdit()
        Me.C1DateEdit2 = New C1.Win.C1Input.C1DateEdit()
        Me.c1DateEdit1 = New C1.Win.C1Input.C1DateEdit()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.C1FlexGrid4 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1FlexGrid5 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.C1DockingTab1 = New C1.Win.C1Command.C1DockingTab()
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
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ActCancel = New C1.Win.C1Input.C1Button()
        Me.ActOk = New C1.Win.C1Input.C1Button()
        CType(Me.C1FlexGrid6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DateEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c1DateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.C1FlexGrid4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab1.SuspendLayout()
        Me.C1DockingTabPage2.SuspendLayout()
        CType(Me.C1FlexGrid8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FlexGrid7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DateEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1015258), 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(989, 269)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.MaxLength = 20
        Me.TextBox2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1015302)
        Me.TextBox2.Size = New System.Drawing.Size(134, 24)
        Me.TextBox2.TabIndex = 6
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'C1FlexGrid6
        '
        Me.C1FlexGrid6.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid6.AutoResize = True
        Me.C1FlexGrid6.BackColor = System.Drawing.Color.Silver
        Me.C1FlexGrid6.ColumnInfo = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1015322)
        Me.C1FlexGrid6.ExtendLastCol = True
        Me.C1FlexGrid6.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1015504), 9.0!)
        Me.C1FlexGrid6.Location = New System.Drawing.Point(451, 17)
        Me.C1FlexGrid6.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1015548)
        Me.C1FlexGrid6.Rows.Count = 1
        Me.C1FlexGrid6.Rows.DefaultSize = 20
        Me.C1FlexGrid6.Rows.Fixed = 0
        Me.C1FlexGrid6.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid6.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.C1FlexGrid6.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.C1FlexGrid6.Size = New System.Drawing.Size(401, 24)
        Me.C1FlexGrid6.StyleInfo = resources.GetString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1015574))
        Me.C1FlexGrid6.TabIndex = 5
        Me.C1FlexGrid6.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'C1FlexGrid3
        '
        Me.C1FlexGrid3.AllowDelete = True
        Me.C1FlexGrid3.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.Rows
        Me.C1FlexGrid3.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid3.ColumnInfo = resources.GetString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1015620))
        Me.C1FlexGrid3.ExtendLastCol = True
        Me.C1FlexGrid3.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1015668), 9.0!)
        Me.C1FlexGrid3.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.C1FlexGrid3.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcrossOut
        Me.C1FlexGrid3.Location = New System.Drawing.Point(741, 426)
        Me.C1FlexGrid3.Margin = New System.Windows.Forms.Padding(4)
        Me.C1FlexGrid3.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1015712)
        Me.C1FlexGrid3.Rows.Count = 1
        Me.C1FlexGrid3.Rows.DefaultSize = 20
        Me.C1FlexGrid3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.C1FlexGrid3.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.C1FlexGrid3.Size = New System.Drawing.Size(383, 115)
        Me.C1FlexGrid3.StyleInfo = resources.GetString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1015738))
        Me.C1FlexGrid3.TabIndex = 221
        '
        'C1FlexGrid2
        '
        Me.C1FlexGrid2.AllowDelete = True
        Me.C1FlexGrid2.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.Rows
        Me.C1FlexGrid2.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid2.ColumnInfo = resources.GetString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1015784))
        Me.C1FlexGrid2.ExtendLastCol = True
        Me.C1FlexGrid2.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1015832), 9.0!)
        Me.C1FlexGrid2.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.C1FlexGrid2.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcrossOut
        Me.C1FlexGrid2.Location = New System.Drawing.Point(351, 426)
        Me.C1FlexGrid2.Margin = New System.Windows.Forms.Padding(4)
        Me.C1FlexGrid2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1015876)
        Me.C1FlexGrid2.Rows.Count = 1
        Me.C1FlexGrid2.Rows.DefaultSize = 20
        Me.C1FlexGrid2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.C1FlexGrid2.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.C1FlexGrid2.Size = New System.Drawing.Size(383, 115)
        Me.C1FlexGrid2.StyleInfo = resources.GetString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1015902))
        Me.C1FlexGrid2.TabIndex = 220
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Enabled = False
        Me.ComboBox4.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1015948), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(178, 196)
        Me.ComboBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox4.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1015992)
        Me.ComboBox4.Size = New System.Drawing.Size(88, 23)
        Me.ComboBox4.TabIndex = 219
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016014), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(348, 19)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016058)
        Me.Label7.Size = New System.Drawing.Size(68, 15)
        Me.Label7.TabIndex = 218
        Me.Label7.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016074)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016098), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(14, 141)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016142)
        Me.Label5.Size = New System.Drawing.Size(110, 15)
        Me.Label5.TabIndex = 216
        Me.Label5.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016158)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016198), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(24, 168)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016242)
        Me.Label6.Size = New System.Drawing.Size(100, 15)
        Me.Label6.TabIndex = 217
        Me.Label6.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016258)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016294), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(51, 114)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016338)
        Me.Label4.Size = New System.Drawing.Size(73, 15)
        Me.Label4.TabIndex = 215
        Me.Label4.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016354)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016380), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(17, 83)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016424)
        Me.Label3.Size = New System.Drawing.Size(92, 15)
        Me.Label3.TabIndex = 214
        Me.Label3.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016440)
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016470), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(17, 42)
        Me.ComboBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016514)
        Me.ComboBox2.Size = New System.Drawing.Size(311, 23)
        Me.ComboBox2.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016536), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016580)
        Me.Label1.Size = New System.Drawing.Size(107, 15)
        Me.Label1.TabIndex = 209
        Me.Label1.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016596)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016634), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(14, 199)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016678)
        Me.Label8.Size = New System.Drawing.Size(118, 15)
        Me.Label8.TabIndex = 234
        Me.Label8.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016694)
        '
        'C1DateEdit3
        '
        Me.C1DateEdit3.Calendar.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016734), 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DateEdit3.EmptyAsNull = True
        Me.C1DateEdit3.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate
        Me.C1DateEdit3.Location = New System.Drawing.Point(178, 165)
        Me.C1DateEdit3.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016778)
        Me.C1DateEdit3.Size = New System.Drawing.Size(150, 21)
        Me.C1DateEdit3.TabIndex = 4
        Me.C1DateEdit3.Tag = Nothing
        Me.C1DateEdit3.VisualStyle = C1.Win.C1Input.VisualStyle.System
        '
        'C1DateEdit2
        '
        Me.C1DateEdit2.Calendar.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016804), 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DateEdit2.EmptyAsNull = True
        Me.C1DateEdit2.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate
        Me.C1DateEdit2.Location = New System.Drawing.Point(178, 138)
        Me.C1DateEdit2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016848)
        Me.C1DateEdit2.Size = New System.Drawing.Size(150, 21)
        Me.C1DateEdit2.TabIndex = 3
        Me.C1DateEdit2.Tag = Nothing
        Me.C1DateEdit2.VisualStyle = C1.Win.C1Input.VisualStyle.System
        '
        'c1DateEdit1
        '
        Me.c1DateEdit1.Calendar.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016874), 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1DateEdit1.EmptyAsNull = True
        Me.c1DateEdit1.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate
        Me.c1DateEdit1.Location = New System.Drawing.Point(178, 109)
        Me.c1DateEdit1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016918)
        Me.c1DateEdit1.Size = New System.Drawing.Size(150, 21)
        Me.c1DateEdit1.TabIndex = 2
        Me.c1DateEdit1.Tag = Nothing
        Me.c1DateEdit1.VisualStyle = C1.Win.C1Input.VisualStyle.System
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016944), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(178, 76)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.MaxLength = 20
        Me.TextBox1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1016988)
        Me.TextBox1.Size = New System.Drawing.Size(150, 21)
        Me.TextBox1.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.C1FlexGrid4)
        Me.GroupBox1.Controls.Add(Me.C1FlexGrid5)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.C1DockingTab1)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.C1DateEdit3)
        Me.GroupBox1.Controls.Add(Me.C1DateEdit2)
        Me.GroupBox1.Controls.Add(Me.c1DateEdit1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.C1FlexGrid6)
        Me.GroupBox1.Controls.Add(Me.C1FlexGrid3)
        Me.GroupBox1.Controls.Add(Me.C1FlexGrid2)
        Me.GroupBox1.Controls.Add(Me.ComboBox4)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.ComboBox2)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017008)
        Me.GroupBox1.Size = New System.Drawing.Size(1130, 548)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'C1FlexGrid4
        '
        Me.C1FlexGrid4.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.Rows
        Me.C1FlexGrid4.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid4.ColumnInfo = resources.GetString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017030))
        Me.C1FlexGrid4.ExtendLastCol = True
        Me.C1FlexGrid4.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017078), 9.0!)
        Me.C1FlexGrid4.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.C1FlexGrid4.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcrossOut
        Me.C1FlexGrid4.Location = New System.Drawing.Point(351, 336)
        Me.C1FlexGrid4.Margin = New System.Windows.Forms.Padding(4)
        Me.C1FlexGrid4.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017122)
        Me.C1FlexGrid4.Rows.Count = 2
        Me.C1FlexGrid4.Rows.DefaultSize = 20
        Me.C1FlexGrid4.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.C1FlexGrid4.Size = New System.Drawing.Size(772, 82)
        Me.C1FlexGrid4.StyleInfo = resources.GetString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017148))
        Me.C1FlexGrid4.TabIndex = 7
        '
        'C1FlexGrid5
        '
        Me.C1FlexGrid5.AllowDelete = True
        Me.C1FlexGrid5.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.Rows
        Me.C1FlexGrid5.AllowEditing = False
        Me.C1FlexGrid5.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid5.ColumnInfo = resources.GetString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017194))
        Me.C1FlexGrid5.ExtendLastCol = True
        Me.C1FlexGrid5.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017242), 9.0!)
        Me.C1FlexGrid5.Location = New System.Drawing.Point(350, 49)
        Me.C1FlexGrid5.Margin = New System.Windows.Forms.Padding(4)
        Me.C1FlexGrid5.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017286)
        Me.C1FlexGrid5.Rows.Count = 1
        Me.C1FlexGrid5.Rows.DefaultSize = 20
        Me.C1FlexGrid5.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.C1FlexGrid5.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.C1FlexGrid5.Size = New System.Drawing.Size(772, 213)
        Me.C1FlexGrid5.StyleInfo = resources.GetString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017312))
        Me.C1FlexGrid5.TabIndex = 240
        Me.C1FlexGrid5.TabStop = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Location = New System.Drawing.Point(969, 22)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017358)
        Me.CheckBox1.Size = New System.Drawing.Size(154, 19)
        Me.CheckBox1.TabIndex = 239
        Me.CheckBox1.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017380)
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'C1DockingTab1
        '
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage2)
        Me.C1DockingTab1.Location = New System.Drawing.Point(6, 226)
        Me.C1DockingTab1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017428)
        Me.C1DockingTab1.SelectedIndex = 1
        Me.C1DockingTab1.Size = New System.Drawing.Size(338, 315)
        Me.C1DockingTab1.TabIndex = 238
        Me.C1DockingTab1.TabsSpacing = 5
        Me.C1DockingTab1.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2007
        Me.C1DockingTab1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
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
        Me.C1DockingTabPage2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017458)
        Me.C1DockingTabPage2.Size = New System.Drawing.Size(336, 289)
        Me.C1DockingTabPage2.TabIndex = 1
        Me.C1DockingTabPage2.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017496)
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.Enabled = False
        Me.TextBox3.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017526), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(224, 183)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox3.MaxLength = 20
        Me.TextBox3.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017570)
        Me.TextBox3.Size = New System.Drawing.Size(100, 21)
        Me.TextBox3.TabIndex = 268
        Me.TextBox3.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(7, 266)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017590)
        Me.Label9.Size = New System.Drawing.Size(105, 15)
        Me.Label9.TabIndex = 267
        Me.Label9.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017606)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(7, 239)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017644)
        Me.Label16.Size = New System.Drawing.Size(72, 15)
        Me.Label16.TabIndex = 266
        Me.Label16.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017662)
        '
        'C1FlexGrid8
        '
        Me.C1FlexGrid8.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid8.AllowEditing = False
        Me.C1FlexGrid8.AutoResize = True
        Me.C1FlexGrid8.BackColor = System.Drawing.Color.Silver
        Me.C1FlexGrid8.ColumnInfo = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017688)
        Me.C1FlexGrid8.ExtendLastCol = True
        Me.C1FlexGrid8.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017736), 9.0!)
        Me.C1FlexGrid8.Location = New System.Drawing.Point(151, 261)
        Me.C1FlexGrid8.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017780)
        Me.C1FlexGrid8.Rows.Count = 1
        Me.C1FlexGrid8.Rows.DefaultSize = 20
        Me.C1FlexGrid8.Rows.Fixed = 0
        Me.C1FlexGrid8.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid8.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.C1FlexGrid8.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.C1FlexGrid8.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.C1FlexGrid8.Size = New System.Drawing.Size(173, 24)
        Me.C1FlexGrid8.StyleInfo = resources.GetString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017806))
        Me.C1FlexGrid8.TabIndex = 265
        Me.C1FlexGrid8.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'C1FlexGrid7
        '
        Me.C1FlexGrid7.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FlexGrid7.AllowEditing = False
        Me.C1FlexGrid7.AutoResize = True
        Me.C1FlexGrid7.BackColor = System.Drawing.Color.Silver
        Me.C1FlexGrid7.ColumnInfo = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017852)
        Me.C1FlexGrid7.ExtendLastCol = True
        Me.C1FlexGrid7.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017900), 9.0!)
        Me.C1FlexGrid7.Location = New System.Drawing.Point(151, 234)
        Me.C1FlexGrid7.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017944)
        Me.C1FlexGrid7.Rows.Count = 1
        Me.C1FlexGrid7.Rows.DefaultSize = 20
        Me.C1FlexGrid7.Rows.Fixed = 0
        Me.C1FlexGrid7.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.C1FlexGrid7.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.C1FlexGrid7.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.C1FlexGrid7.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Columns
        Me.C1FlexGrid7.Size = New System.Drawing.Size(173, 24)
        Me.C1FlexGrid7.StyleInfo = resources.GetString(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1017970))
        Me.C1FlexGrid7.TabIndex = 264
        Me.C1FlexGrid7.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        '
        'ComboBox7
        '
        Me.ComboBox7.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(151, 208)
        Me.ComboBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox7.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018016)
        Me.ComboBox7.Size = New System.Drawing.Size(65, 23)
        Me.ComboBox7.TabIndex = 263
        '
        'ComboBox6
        '
        Me.ComboBox6.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(151, 182)
        Me.ComboBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox6.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018038)
        Me.ComboBox6.Size = New System.Drawing.Size(65, 23)
        Me.ComboBox6.TabIndex = 262
        '
        'ComboBox9
        '
        Me.ComboBox9.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Location = New System.Drawing.Point(151, 156)
        Me.ComboBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox9.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018060)
        Me.ComboBox9.Size = New System.Drawing.Size(65, 23)
        Me.ComboBox9.TabIndex = 261
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(7, 212)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018082)
        Me.Label14.Size = New System.Drawing.Size(125, 15)
        Me.Label14.TabIndex = 260
        Me.Label14.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018100)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(7, 186)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018142)
        Me.Label13.Size = New System.Drawing.Size(102, 15)
        Me.Label13.TabIndex = 259
        Me.Label13.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018160)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(7, 160)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018200)
        Me.Label12.Size = New System.Drawing.Size(106, 15)
        Me.Label12.TabIndex = 258
        Me.Label12.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018218)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(7, 99)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018258)
        Me.Label11.Size = New System.Drawing.Size(116, 15)
        Me.Label11.TabIndex = 257
        Me.Label11.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018276)
        '
        'C1DateEdit4
        '
        Me.C1DateEdit4.Calendar.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018322), 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DateEdit4.EmptyAsNull = True
        Me.C1DateEdit4.FormatType = C1.Win.C1Input.FormatTypeEnum.LongDate
        Me.C1DateEdit4.Location = New System.Drawing.Point(239, 14)
        Me.C1DateEdit4.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018366)
        Me.C1DateEdit4.Size = New System.Drawing.Size(97, 20)
        Me.C1DateEdit4.TabIndex = 256
        Me.C1DateEdit4.Tag = Nothing
        Me.C1DateEdit4.Visible = False
        Me.C1DateEdit4.VisualStyle = C1.Win.C1Input.VisualStyle.System
        '
        'TextBox21
        '
        Me.TextBox21.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox21.Enabled = False
        Me.TextBox21.Location = New System.Drawing.Point(281, 127)
        Me.TextBox21.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox21.MaxLength = 2
        Me.TextBox21.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018392)
        Me.TextBox21.Size = New System.Drawing.Size(43, 21)
        Me.TextBox21.TabIndex = 255
        Me.TextBox21.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018414)
        '
        'TextBox20
        '
        Me.TextBox20.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox20.Enabled = False
        Me.TextBox20.Location = New System.Drawing.Point(236, 127)
        Me.TextBox20.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox20.MaxLength = 2
        Me.TextBox20.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018420)
        Me.TextBox20.Size = New System.Drawing.Size(43, 21)
        Me.TextBox20.TabIndex = 254
        Me.TextBox20.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018442)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(7, 130)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018448)
        Me.Label17.Size = New System.Drawing.Size(220, 15)
        Me.Label17.TabIndex = 253
        Me.Label17.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018466)
        '
        'ComboBox16
        '
        Me.ComboBox16.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox16.Enabled = False
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Location = New System.Drawing.Point(151, 68)
        Me.ComboBox16.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox16.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018542)
        Me.ComboBox16.Size = New System.Drawing.Size(173, 23)
        Me.ComboBox16.TabIndex = 252
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Location = New System.Drawing.Point(7, 72)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018566)
        Me.Label32.Size = New System.Drawing.Size(130, 15)
        Me.Label32.TabIndex = 251
        Me.Label32.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018584)
        '
        'ComboBox3
        '
        Me.ComboBox3.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Enabled = False
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(151, 95)
        Me.ComboBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox3.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018634)
        Me.ComboBox3.Size = New System.Drawing.Size(173, 23)
        Me.ComboBox3.TabIndex = 250
        '
        'ComboBox5
        '
        Me.ComboBox5.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(151, 41)
        Me.ComboBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox5.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018656)
        Me.ComboBox5.Size = New System.Drawing.Size(173, 23)
        Me.ComboBox5.TabIndex = 249
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(7, 45)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018678)
        Me.Label10.Size = New System.Drawing.Size(69, 15)
        Me.Label10.TabIndex = 248
        Me.Label10.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018696)
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.SystemColors.Window
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Enabled = False
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(151, 14)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox1.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018722)
        Me.ComboBox1.Size = New System.Drawing.Size(81, 23)
        Me.ComboBox1.TabIndex = 247
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(7, 18)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018744)
        Me.Label15.Size = New System.Drawing.Size(36, 15)
        Me.Label15.TabIndex = 246
        Me.Label15.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018762)
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Location = New System.Drawing.Point(955, 301)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBox2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018776)
        Me.CheckBox2.Size = New System.Drawing.Size(168, 19)
        Me.CheckBox2.TabIndex = 237
        Me.CheckBox2.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018798)
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018852), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(854, 269)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018896)
        Me.Label2.Size = New System.Drawing.Size(107, 24)
        Me.Label2.TabIndex = 224
        Me.Label2.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018912)
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018936), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(1032, 567)
        Me.ActCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.ActCancel.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1018980)
        Me.ActCancel.Size = New System.Drawing.Size(110, 35)
        Me.ActCancel.TabIndex = 2
        Me.ActCancel.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1019002)
        Me.ActCancel.UseVisualStyleBackColor = True
        '
        'ActOk
        '
        Me.ActOk.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1019016), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActOk.Location = New System.Drawing.Point(914, 567)
        Me.ActOk.Margin = New System.Windows.Forms.Padding(4)
        Me.ActOk.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1019060)
        Me.ActOk.Size = New System.Drawing.Size(110, 35)
        Me.ActOk.TabIndex = 1
        Me.ActOk.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1019074)
        Me.ActOk.UseVisualStyleBackColor = True
        '
        'PR_NTGEntries
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.ActCancel
        Me.CaptionFont = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1019082), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientSize = New System.Drawing.Size(1154, 614)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ActCancel)
        Me.Controls.Add(Me.ActOk)
        Me.Font = New System.Drawing.Font(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1019126), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1019170)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(1019200)
        CType(Me.C1FlexGrid6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGrid3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DateEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c1DateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.C1FlexGrid4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGrid5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTab1.ResumeLayout(False)
        Me.C1DockingTabPage2.ResumeLayout(False)
        Me.C1DockingTabPage2.PerformLayout()
        CType(Me.C1FlexGrid8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FlexGrid7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DateEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
