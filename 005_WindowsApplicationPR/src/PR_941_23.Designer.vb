Partial Class PR_941_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        SplitContainer1 = New SplitContainer()
        TabControl1 = New TabControl()
        TabPage1 = New TabPage()
        Panel1 = New Panel()
        TextBox188 = New TextBox()
        TextBox193 = New TextBox()
        TextBox194 = New TextBox()
        TextBox190 = New TextBox()
        TextBox189 = New TextBox()
        TextBox191 = New TextBox()
        TextBox192 = New TextBox()
        TextBox184 = New TextBox()
        TextBox185 = New TextBox()
        TextBox186 = New TextBox()
        TextBox168 = New TextBox()
        TextBox166 = New TextBox()
        TextBox167 = New TextBox()
        TextBox164 = New TextBox()
        TextBox165 = New TextBox()
        TextBox162 = New TextBox()
        TextBox163 = New TextBox()
        TextBox161 = New TextBox()
        ComboBox1 = New ComboBox()
        TextBox25 = New TextBox()
        TextBox24 = New TextBox()
        TextBox23 = New TextBox()
        TextBox22 = New TextBox()
        TextBox21 = New TextBox()
        TextBox20 = New TextBox()
        TextBox19 = New TextBox()
        TextBox18 = New TextBox()
        TextBox17 = New TextBox()
        TextBox16 = New TextBox()
        TextBox15 = New TextBox()
        TextBox14 = New TextBox()
        TextBox13 = New TextBox()
        TextBox12 = New TextBox()
        TextBox11 = New TextBox()
        TextBox10 = New TextBox()
        TextBox9 = New TextBox()
        TextBox8 = New TextBox()
        TextBox7 = New TextBox()
        TextBox6 = New TextBox()
        TextBox5 = New TextBox()
        TextBox4 = New TextBox()
        TextBox3 = New TextBox()
        TextBox2 = New TextBox()
        TextBox1 = New TextBox()
        RadioButton4 = New RadioButton()
        RadioButton3 = New RadioButton()
        RadioButton2 = New RadioButton()
        RadioButton1 = New RadioButton()
        CheckBox1 = New CheckBox()
        C1PictureBox1 = New C1.Win.C1Input.C1PictureBox()
        TabPage5 = New TabPage()
        Panel5 = New Panel()
        TextBox218 = New TextBox()
        TextBox217 = New TextBox()
        TextBox216 = New TextBox()
        TextBox215 = New TextBox()
        TextBox214 = New TextBox()
        TextBox34 = New TextBox()
        TextBox33 = New TextBox()
        TextBox32 = New TextBox()
        TextBox31 = New TextBox()
        CheckBox6 = New CheckBox()
        CheckBox5 = New CheckBox()
        CheckBox4 = New CheckBox()
        TextBox202 = New TextBox()
        TextBox203 = New TextBox()
        TextBox201 = New TextBox()
        TextBox200 = New TextBox()
        TextBox199 = New TextBox()
        TextBox198 = New TextBox()
        TextBox197 = New TextBox()
        TextBox196 = New TextBox()
        TextBox195 = New TextBox()
        TextBox187 = New TextBox()
        TextBox28 = New TextBox()
        TextBox27 = New TextBox()
        TextBox26 = New TextBox()
        CheckBox3 = New CheckBox()
        CheckBox2 = New CheckBox()
        C1PictureBox5 = New C1.Win.C1Input.C1PictureBox()
        TabPage2 = New TabPage()
        Panel2 = New Panel()
        TextBox211 = New TextBox()
        TextBox212 = New TextBox()
        TextBox213 = New TextBox()
        TextBox210 = New TextBox()
        TextBox209 = New TextBox()
        TextBox208 = New TextBox()
        TextBox207 = New TextBox()
        TextBox206 = New TextBox()
        TextBox205 = New TextBox()
        TextBox204 = New TextBox()
        TextBox183 = New TextBox()
        TextBox182 = New TextBox()
        TextBox181 = New TextBox()
        TextBox180 = New TextBox()
        TextBox52 = New TextBox()
        TextBox51 = New TextBox()
        TextBox50 = New TextBox()
        TextBox49 = New TextBox()
        TextBox48 = New TextBox()
        TextBox47 = New TextBox()
        TextBox46 = New TextBox()
        TextBox45 = New TextBox()
        TextBox44 = New TextBox()
        TextBox43 = New TextBox()
        TextBox42 = New TextBox()
        TextBox41 = New TextBox()
        TextBox40 = New TextBox()
        TextBox39 = New TextBox()
        TextBox38 = New TextBox()
        TextBox37 = New TextBox()
        TextBox36 = New TextBox()
        TextBox35 = New TextBox()
        CheckBox11 = New CheckBox()
        CheckBox10 = New CheckBox()
        CheckBox9 = New CheckBox()
        CheckBox8 = New CheckBox()
        CheckBox7 = New CheckBox()
        TextBox30 = New TextBox()
        TextBox29 = New TextBox()
        C1PictureBox2 = New C1.Win.C1Input.C1PictureBox()
        TabPage3 = New TabPage()
        Panel3 = New Panel()
        TextBox179 = New TextBox()
        TextBox178 = New TextBox()
        TextBox177 = New TextBox()
        TextBox169 = New TextBox()
        TextBox170 = New TextBox()
        TextBox171 = New TextBox()
        TextBox172 = New TextBox()
        TextBox173 = New TextBox()
        TextBox174 = New TextBox()
        TextBox175 = New TextBox()
        TextBox176 = New TextBox()
        RadioButton9 = New RadioButton()
        RadioButton10 = New RadioButton()
        RadioButton11 = New RadioButton()
        RadioButton12 = New RadioButton()
        TextBox152 = New TextBox()
        TextBox151 = New TextBox()
        TextBox150 = New TextBox()
        TextBox149 = New TextBox()
        TextBox148 = New TextBox()
        TextBox147 = New TextBox()
        TextBox146 = New TextBox()
        TextBox145 = New TextBox()
        TextBox144 = New TextBox()
        TextBox143 = New TextBox()
        TextBox142 = New TextBox()
        TextBox141 = New TextBox()
        TextBox140 = New TextBox()
        TextBox139 = New TextBox()
        TextBox138 = New TextBox()
        TextBox137 = New TextBox()
        TextBox136 = New TextBox()
        TextBox135 = New TextBox()
        TextBox134 = New TextBox()
        TextBox133 = New TextBox()
        TextBox132 = New TextBox()
        TextBox131 = New TextBox()
        TextBox130 = New TextBox()
        TextBox129 = New TextBox()
        TextBox128 = New TextBox()
        TextBox127 = New TextBox()
        TextBox126 = New TextBox()
        TextBox125 = New TextBox()
        TextBox124 = New TextBox()
        TextBox123 = New TextBox()
        TextBox122 = New TextBox()
        TextBox121 = New TextBox()
        TextBox120 = New TextBox()
        TextBox119 = New TextBox()
        TextBox118 = New TextBox()
        TextBox117 = New TextBox()
        TextBox116 = New TextBox()
        TextBox115 = New TextBox()
        TextBox114 = New TextBox()
        TextBox113 = New TextBox()
        TextBox112 = New TextBox()
        TextBox111 = New TextBox()
        TextBox110 = New TextBox()
        TextBox109 = New TextBox()
        TextBox108 = New TextBox()
        TextBox107 = New TextBox()
        TextBox106 = New TextBox()
        TextBox105 = New TextBox()
        TextBox104 = New TextBox()
        TextBox103 = New TextBox()
        TextBox102 = New TextBox()
        TextBox101 = New TextBox()
        TextBox100 = New TextBox()
        TextBox99 = New TextBox()
        TextBox98 = New TextBox()
        TextBox97 = New TextBox()
        TextBox96 = New TextBox()
        TextBox95 = New TextBox()
        TextBox94 = New TextBox()
        TextBox93 = New TextBox()
        TextBox92 = New TextBox()
        TextBox91 = New TextBox()
        TextBox90 = New TextBox()
        TextBox89 = New TextBox()
        TextBox88 = New TextBox()
        TextBox87 = New TextBox()
        TextBox86 = New TextBox()
        TextBox85 = New TextBox()
        TextBox84 = New TextBox()
        TextBox83 = New TextBox()
        TextBox82 = New TextBox()
        TextBox81 = New TextBox()
        TextBox80 = New TextBox()
        TextBox79 = New TextBox()
        TextBox78 = New TextBox()
        TextBox77 = New TextBox()
        TextBox76 = New TextBox()
        TextBox75 = New TextBox()
        TextBox74 = New TextBox()
        TextBox73 = New TextBox()
        TextBox72 = New TextBox()
        TextBox71 = New TextBox()
        TextBox70 = New TextBox()
        TextBox69 = New TextBox()
        TextBox68 = New TextBox()
        TextBox67 = New TextBox()
        TextBox66 = New TextBox()
        TextBox65 = New TextBox()
        TextBox64 = New TextBox()
        TextBox63 = New TextBox()
        TextBox62 = New TextBox()
        TextBox61 = New TextBox()
        TextBox60 = New TextBox()
        TextBox59 = New TextBox()
        TextBox58 = New TextBox()
        TextBox57 = New TextBox()
        TextBox56 = New TextBox()
        TextBox55 = New TextBox()
        TextBox54 = New TextBox()
        TextBox53 = New TextBox()
        C1PictureBox3 = New C1.Win.C1Input.C1PictureBox()
        TabPage4 = New TabPage()
        Panel4 = New Panel()
        TextBox154 = New TextBox()
        TextBox155 = New TextBox()
        TextBox156 = New TextBox()
        TextBox157 = New TextBox()
        TextBox158 = New TextBox()
        TextBox159 = New TextBox()
        TextBox160 = New TextBox()
        RadioButton5 = New RadioButton()
        RadioButton6 = New RadioButton()
        RadioButton7 = New RadioButton()
        RadioButton8 = New RadioButton()
        TextBox153 = New TextBox()
        C1PictureBox4 = New C1.Win.C1Input.C1PictureBox()
        ActPrint = New C1.Win.C1Input.C1Button()
        ActCancel = New C1.Win.C1Input.C1Button()
        C1PdfDocument1 = New C1.C1Pdf.C1PdfDocument()
        CType(SplitContainer1, ComponentModel.ISupportInitialize).BeginInit()
        SplitContainer1.Panel1.SuspendLayout()
        SplitContainer1.Panel2.SuspendLayout()
        SplitContainer1.SuspendLayout()
        TabControl1.SuspendLayout()
        TabPage1.SuspendLayout()
        Panel1.SuspendLayout()
        CType(C1PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        TabPage5.SuspendLayout()
        Panel5.SuspendLayout()
        CType(C1PictureBox5, ComponentModel.ISupportInitialize).BeginInit()
        TabPage2.SuspendLayout()
        Panel2.SuspendLayout()
        CType(C1PictureBox2, ComponentModel.ISupportInitialize).BeginInit()
        TabPage3.SuspendLayout()
        Panel3.SuspendLayout()
        CType(C1PictureBox3, ComponentModel.ISupportInitialize).BeginInit()
        TabPage4.SuspendLayout()
        Panel4.SuspendLayout()
        CType(C1PictureBox4, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' SplitContainer1
        ' 
        SplitContainer1.Dock = DockStyle.Fill
        SplitContainer1.FixedPanel = FixedPanel.Panel1
        SplitContainer1.Font = New Font(EncodedStrings.StringTable.GetString(562072), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        SplitContainer1.IsSplitterFixed = True
        SplitContainer1.Location = New Point(0, 0)
        SplitContainer1.Margin = New Padding(3, 2, 3, 2)
        SplitContainer1.Name = EncodedStrings.StringTable.GetString(562116)
        ' 
        ' SplitContainer1.Panel1
        ' 
        SplitContainer1.Panel1.BackColor = Color.Transparent
        SplitContainer1.Panel1.BackgroundImageLayout = ImageLayout.Zoom
        SplitContainer1.Panel1.Controls.Add(TabControl1)
        ' 
        ' SplitContainer1.Panel2
        ' 
        SplitContainer1.Panel2.Controls.Add(ActPrint)
        SplitContainer1.Panel2.Controls.Add(ActCancel)
        SplitContainer1.Size = New Size(1012, 691)
        SplitContainer1.SplitterDistance = 868
        SplitContainer1.TabIndex = 1
        ' 
        ' TabControl1
        ' 
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage5)
        TabControl1.Controls.Add(TabPage2)
        TabControl1.Controls.Add(TabPage3)
        TabControl1.Controls.Add(TabPage4)
        TabControl1.Location = New Point(0, 3)
        TabControl1.Name = EncodedStrings.StringTable.GetString(562150)
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New Size(868, 688)
        TabControl1.TabIndex = 0
        ' 
        ' TabPage1
        ' 
        TabPage1.Controls.Add(Panel1)
        TabPage1.Location = New Point(4, 24)
        TabPage1.Name = EncodedStrings.StringTable.GetString(562176)
        TabPage1.Padding = New Padding(3)
        TabPage1.Size = New Size(860, 660)
        TabPage1.TabIndex = 0
        TabPage1.Text = EncodedStrings.StringTable.GetString(562196)
        TabPage1.UseVisualStyleBackColor = True
        ' 
        ' Panel1
        ' 
        Panel1.AutoScroll = True
        Panel1.Controls.Add(TextBox188)
        Panel1.Controls.Add(TextBox193)
        Panel1.Controls.Add(TextBox194)
        Panel1.Controls.Add(TextBox190)
        Panel1.Controls.Add(TextBox189)
        Panel1.Controls.Add(TextBox191)
        Panel1.Controls.Add(TextBox192)
        Panel1.Controls.Add(TextBox184)
        Panel1.Controls.Add(TextBox185)
        Panel1.Controls.Add(TextBox186)
        Panel1.Controls.Add(TextBox168)
        Panel1.Controls.Add(TextBox166)
        Panel1.Controls.Add(TextBox167)
        Panel1.Controls.Add(TextBox164)
        Panel1.Controls.Add(TextBox165)
        Panel1.Controls.Add(TextBox162)
        Panel1.Controls.Add(TextBox163)
        Panel1.Controls.Add(TextBox161)
        Panel1.Controls.Add(ComboBox1)
        Panel1.Controls.Add(TextBox25)
        Panel1.Controls.Add(TextBox24)
        Panel1.Controls.Add(TextBox23)
        Panel1.Controls.Add(TextBox22)
        Panel1.Controls.Add(TextBox21)
        Panel1.Controls.Add(TextBox20)
        Panel1.Controls.Add(TextBox19)
        Panel1.Controls.Add(TextBox18)
        Panel1.Controls.Add(TextBox17)
        Panel1.Controls.Add(TextBox16)
        Panel1.Controls.Add(TextBox15)
        Panel1.Controls.Add(TextBox14)
        Panel1.Controls.Add(TextBox13)
        Panel1.Controls.Add(TextBox12)
        Panel1.Controls.Add(TextBox11)
        Panel1.Controls.Add(TextBox10)
        Panel1.Controls.Add(TextBox9)
        Panel1.Controls.Add(TextBox8)
        Panel1.Controls.Add(TextBox7)
        Panel1.Controls.Add(TextBox6)
        Panel1.Controls.Add(TextBox5)
        Panel1.Controls.Add(TextBox4)
        Panel1.Controls.Add(TextBox3)
        Panel1.Controls.Add(TextBox2)
        Panel1.Controls.Add(TextBox1)
        Panel1.Controls.Add(RadioButton4)
        Panel1.Controls.Add(RadioButton3)
        Panel1.Controls.Add(RadioButton2)
        Panel1.Controls.Add(RadioButton1)
        Panel1.Controls.Add(CheckBox1)
        Panel1.Controls.Add(C1PictureBox1)
        Panel1.Dock = DockStyle.Fill
        Panel1.Location = New Point(3, 3)
        Panel1.Name = EncodedStrings.StringTable.GetString(562212)
        Panel1.Size = New Size(854, 654)
        Panel1.TabIndex = 0
        ' 
        ' TextBox188
        ' 
        TextBox188.BackColor = SystemColors.Info
        TextBox188.Font = New Font(EncodedStrings.StringTable.GetString(562228), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox188.ForeColor = Color.Black
        TextBox188.Location = New Point(620, 912)
        TextBox188.Margin = New Padding(4)
        TextBox188.MaxLength = 20
        TextBox188.Name = EncodedStrings.StringTable.GetString(562272)
        TextBox188.Size = New Size(185, 21)
        TextBox188.TabIndex = 385
        TextBox188.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox193
        ' 
        TextBox193.BackColor = SystemColors.Info
        TextBox193.Font = New Font(EncodedStrings.StringTable.GetString(562296), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox193.ForeColor = Color.Black
        TextBox193.Location = New Point(617, 960)
        TextBox193.Margin = New Padding(4)
        TextBox193.MaxLength = 20
        TextBox193.Name = EncodedStrings.StringTable.GetString(562340)
        TextBox193.Size = New Size(185, 21)
        TextBox193.TabIndex = 384
        TextBox193.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox194
        ' 
        TextBox194.BackColor = Color.LightGray
        TextBox194.Enabled = False
        TextBox194.Font = New Font(EncodedStrings.StringTable.GetString(562364), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox194.ForeColor = Color.Black
        TextBox194.Location = New Point(617, 995)
        TextBox194.Margin = New Padding(4)
        TextBox194.MaxLength = 20
        TextBox194.Name = EncodedStrings.StringTable.GetString(562408)
        TextBox194.Size = New Size(185, 21)
        TextBox194.TabIndex = 383
        TextBox194.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox190
        ' 
        TextBox190.BackColor = SystemColors.Info
        TextBox190.Font = New Font(EncodedStrings.StringTable.GetString(562432), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox190.ForeColor = Color.Black
        TextBox190.Location = New Point(300, 566)
        TextBox190.Margin = New Padding(4)
        TextBox190.MaxLength = 20
        TextBox190.Name = EncodedStrings.StringTable.GetString(562476)
        TextBox190.Size = New Size(131, 21)
        TextBox190.TabIndex = 382
        TextBox190.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox189
        ' 
        TextBox189.BackColor = SystemColors.Info
        TextBox189.Font = New Font(EncodedStrings.StringTable.GetString(562500), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox189.ForeColor = Color.Black
        TextBox189.Location = New Point(300, 541)
        TextBox189.Margin = New Padding(4)
        TextBox189.MaxLength = 20
        TextBox189.Name = EncodedStrings.StringTable.GetString(562544)
        TextBox189.Size = New Size(131, 21)
        TextBox189.TabIndex = 381
        TextBox189.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox191
        ' 
        TextBox191.BackColor = SystemColors.Window
        TextBox191.Enabled = False
        TextBox191.Font = New Font(EncodedStrings.StringTable.GetString(562568), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox191.ForeColor = Color.Black
        TextBox191.Location = New Point(490, 541)
        TextBox191.Margin = New Padding(4)
        TextBox191.MaxLength = 20
        TextBox191.Name = EncodedStrings.StringTable.GetString(562612)
        TextBox191.Size = New Size(131, 21)
        TextBox191.TabIndex = 377
        TextBox191.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox192
        ' 
        TextBox192.BackColor = SystemColors.Window
        TextBox192.Enabled = False
        TextBox192.Font = New Font(EncodedStrings.StringTable.GetString(562636), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox192.ForeColor = Color.Black
        TextBox192.Location = New Point(490, 566)
        TextBox192.Margin = New Padding(4)
        TextBox192.MaxLength = 20
        TextBox192.Name = EncodedStrings.StringTable.GetString(562680)
        TextBox192.Size = New Size(131, 21)
        TextBox192.TabIndex = 376
        TextBox192.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox184
        ' 
        TextBox184.BackColor = SystemColors.Window
        TextBox184.Enabled = False
        TextBox184.Font = New Font(EncodedStrings.StringTable.GetString(562704), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox184.ForeColor = Color.Black
        TextBox184.Location = New Point(455, 278)
        TextBox184.Margin = New Padding(4)
        TextBox184.MaxLength = 0
        TextBox184.Name = EncodedStrings.StringTable.GetString(562748)
        TextBox184.Size = New Size(84, 21)
        TextBox184.TabIndex = 371
        ' 
        ' TextBox185
        ' 
        TextBox185.BackColor = SystemColors.Window
        TextBox185.Enabled = False
        TextBox185.Font = New Font(EncodedStrings.StringTable.GetString(562772), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox185.ForeColor = Color.Black
        TextBox185.Location = New Point(331, 278)
        TextBox185.Margin = New Padding(4)
        TextBox185.MaxLength = 0
        TextBox185.Name = EncodedStrings.StringTable.GetString(562816)
        TextBox185.Size = New Size(105, 21)
        TextBox185.TabIndex = 370
        ' 
        ' TextBox186
        ' 
        TextBox186.BackColor = SystemColors.Window
        TextBox186.Enabled = False
        TextBox186.Font = New Font(EncodedStrings.StringTable.GetString(562840), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox186.ForeColor = Color.Black
        TextBox186.Location = New Point(117, 278)
        TextBox186.Margin = New Padding(4)
        TextBox186.MaxLength = 0
        TextBox186.Name = EncodedStrings.StringTable.GetString(562884)
        TextBox186.Size = New Size(192, 21)
        TextBox186.TabIndex = 369
        ' 
        ' TextBox168
        ' 
        TextBox168.BackColor = SystemColors.Window
        TextBox168.Enabled = False
        TextBox168.Font = New Font(EncodedStrings.StringTable.GetString(562908), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox168.ForeColor = Color.Black
        TextBox168.Location = New Point(514, 92)
        TextBox168.Margin = New Padding(4)
        TextBox168.MaxLength = 1
        TextBox168.Name = EncodedStrings.StringTable.GetString(562952)
        TextBox168.Size = New Size(22, 21)
        TextBox168.TabIndex = 368
        ' 
        ' TextBox166
        ' 
        TextBox166.BackColor = SystemColors.Window
        TextBox166.Enabled = False
        TextBox166.Font = New Font(EncodedStrings.StringTable.GetString(562976), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox166.ForeColor = Color.Black
        TextBox166.Location = New Point(444, 92)
        TextBox166.Margin = New Padding(4)
        TextBox166.MaxLength = 1
        TextBox166.Name = EncodedStrings.StringTable.GetString(563020)
        TextBox166.Size = New Size(22, 21)
        TextBox166.TabIndex = 366
        ' 
        ' TextBox167
        ' 
        TextBox167.BackColor = SystemColors.Window
        TextBox167.Enabled = False
        TextBox167.Font = New Font(EncodedStrings.StringTable.GetString(563044), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox167.ForeColor = Color.Black
        TextBox167.Location = New Point(479, 92)
        TextBox167.Margin = New Padding(4)
        TextBox167.MaxLength = 1
        TextBox167.Name = EncodedStrings.StringTable.GetString(563088)
        TextBox167.Size = New Size(22, 21)
        TextBox167.TabIndex = 365
        ' 
        ' TextBox164
        ' 
        TextBox164.BackColor = SystemColors.Window
        TextBox164.Enabled = False
        TextBox164.Font = New Font(EncodedStrings.StringTable.GetString(563112), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox164.ForeColor = Color.Black
        TextBox164.Location = New Point(374, 92)
        TextBox164.Margin = New Padding(4)
        TextBox164.MaxLength = 1
        TextBox164.Name = EncodedStrings.StringTable.GetString(563156)
        TextBox164.Size = New Size(22, 21)
        TextBox164.TabIndex = 364
        ' 
        ' TextBox165
        ' 
        TextBox165.BackColor = SystemColors.Window
        TextBox165.Enabled = False
        TextBox165.Font = New Font(EncodedStrings.StringTable.GetString(563180), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox165.ForeColor = Color.Black
        TextBox165.Location = New Point(409, 92)
        TextBox165.Margin = New Padding(4)
        TextBox165.MaxLength = 1
        TextBox165.Name = EncodedStrings.StringTable.GetString(563224)
        TextBox165.Size = New Size(22, 21)
        TextBox165.TabIndex = 363
        ' 
        ' TextBox162
        ' 
        TextBox162.BackColor = SystemColors.Window
        TextBox162.Enabled = False
        TextBox162.Font = New Font(EncodedStrings.StringTable.GetString(563248), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox162.ForeColor = Color.Black
        TextBox162.Location = New Point(304, 92)
        TextBox162.Margin = New Padding(4)
        TextBox162.MaxLength = 1
        TextBox162.Name = EncodedStrings.StringTable.GetString(563292)
        TextBox162.Size = New Size(22, 21)
        TextBox162.TabIndex = 362
        ' 
        ' TextBox163
        ' 
        TextBox163.BackColor = SystemColors.Window
        TextBox163.Enabled = False
        TextBox163.Font = New Font(EncodedStrings.StringTable.GetString(563316), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox163.ForeColor = Color.Black
        TextBox163.Location = New Point(339, 92)
        TextBox163.Margin = New Padding(4)
        TextBox163.MaxLength = 1
        TextBox163.Name = EncodedStrings.StringTable.GetString(563360)
        TextBox163.Size = New Size(22, 21)
        TextBox163.TabIndex = 361
        ' 
        ' TextBox161
        ' 
        TextBox161.BackColor = SystemColors.Window
        TextBox161.Enabled = False
        TextBox161.Font = New Font(EncodedStrings.StringTable.GetString(563384), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox161.ForeColor = Color.Black
        TextBox161.Location = New Point(249, 92)
        TextBox161.Margin = New Padding(4)
        TextBox161.MaxLength = 1
        TextBox161.Name = EncodedStrings.StringTable.GetString(563428)
        TextBox161.Size = New Size(22, 21)
        TextBox161.TabIndex = 360
        ' 
        ' ComboBox1
        ' 
        ComboBox1.BackColor = SystemColors.Window
        ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList
        ComboBox1.Enabled = False
        ComboBox1.FormattingEnabled = True
        ComboBox1.Location = New Point(588, 4)
        ComboBox1.Margin = New Padding(4)
        ComboBox1.Name = EncodedStrings.StringTable.GetString(563452)
        ComboBox1.Size = New Size(228, 23)
        ComboBox1.TabIndex = 273
        ' 
        ' TextBox25
        ' 
        TextBox25.BackColor = SystemColors.Window
        TextBox25.Enabled = False
        TextBox25.Font = New Font(EncodedStrings.StringTable.GetString(563474), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox25.ForeColor = Color.Black
        TextBox25.Location = New Point(617, 883)
        TextBox25.Margin = New Padding(4)
        TextBox25.MaxLength = 20
        TextBox25.Name = EncodedStrings.StringTable.GetString(563518)
        TextBox25.Size = New Size(185, 21)
        TextBox25.TabIndex = 356
        TextBox25.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox24
        ' 
        TextBox24.BackColor = SystemColors.Info
        TextBox24.Font = New Font(EncodedStrings.StringTable.GetString(563540), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox24.ForeColor = Color.Black
        TextBox24.Location = New Point(617, 848)
        TextBox24.Margin = New Padding(4)
        TextBox24.MaxLength = 20
        TextBox24.Name = EncodedStrings.StringTable.GetString(563584)
        TextBox24.Size = New Size(185, 21)
        TextBox24.TabIndex = 355
        TextBox24.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox23
        ' 
        TextBox23.BackColor = SystemColors.Info
        TextBox23.Font = New Font(EncodedStrings.StringTable.GetString(563606), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox23.ForeColor = Color.Black
        TextBox23.Location = New Point(617, 815)
        TextBox23.Margin = New Padding(4)
        TextBox23.MaxLength = 20
        TextBox23.Name = EncodedStrings.StringTable.GetString(563650)
        TextBox23.Size = New Size(185, 21)
        TextBox23.TabIndex = 354
        TextBox23.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox22
        ' 
        TextBox22.BackColor = SystemColors.Info
        TextBox22.Font = New Font(EncodedStrings.StringTable.GetString(563672), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox22.ForeColor = Color.Black
        TextBox22.Location = New Point(617, 782)
        TextBox22.Margin = New Padding(4)
        TextBox22.MaxLength = 20
        TextBox22.Name = EncodedStrings.StringTable.GetString(563716)
        TextBox22.Size = New Size(185, 21)
        TextBox22.TabIndex = 353
        TextBox22.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox21
        ' 
        TextBox21.BackColor = SystemColors.Window
        TextBox21.Enabled = False
        TextBox21.Font = New Font(EncodedStrings.StringTable.GetString(563738), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox21.ForeColor = Color.Black
        TextBox21.Location = New Point(617, 748)
        TextBox21.Margin = New Padding(4)
        TextBox21.MaxLength = 20
        TextBox21.Name = EncodedStrings.StringTable.GetString(563782)
        TextBox21.Size = New Size(185, 21)
        TextBox21.TabIndex = 352
        TextBox21.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox20
        ' 
        TextBox20.BackColor = SystemColors.Info
        TextBox20.Font = New Font(EncodedStrings.StringTable.GetString(563804), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox20.ForeColor = Color.Black
        TextBox20.Location = New Point(617, 715)
        TextBox20.Margin = New Padding(4)
        TextBox20.MaxLength = 20
        TextBox20.Name = EncodedStrings.StringTable.GetString(563848)
        TextBox20.Size = New Size(185, 21)
        TextBox20.TabIndex = 351
        TextBox20.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox19
        ' 
        TextBox19.BackColor = SystemColors.Window
        TextBox19.Enabled = False
        TextBox19.Font = New Font(EncodedStrings.StringTable.GetString(563870), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox19.ForeColor = Color.Black
        TextBox19.Location = New Point(617, 682)
        TextBox19.Margin = New Padding(4)
        TextBox19.MaxLength = 20
        TextBox19.Name = EncodedStrings.StringTable.GetString(563914)
        TextBox19.Size = New Size(185, 21)
        TextBox19.TabIndex = 350
        TextBox19.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox18
        ' 
        TextBox18.BackColor = SystemColors.Window
        TextBox18.Enabled = False
        TextBox18.Font = New Font(EncodedStrings.StringTable.GetString(563936), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox18.ForeColor = Color.Black
        TextBox18.Location = New Point(490, 650)
        TextBox18.Margin = New Padding(4)
        TextBox18.MaxLength = 20
        TextBox18.Name = EncodedStrings.StringTable.GetString(563980)
        TextBox18.Size = New Size(131, 21)
        TextBox18.TabIndex = 349
        TextBox18.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox17
        ' 
        TextBox17.BackColor = SystemColors.Window
        TextBox17.Enabled = False
        TextBox17.Font = New Font(EncodedStrings.StringTable.GetString(564002), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox17.ForeColor = Color.Black
        TextBox17.Location = New Point(300, 650)
        TextBox17.Margin = New Padding(4)
        TextBox17.MaxLength = 20
        TextBox17.Name = EncodedStrings.StringTable.GetString(564046)
        TextBox17.Size = New Size(131, 21)
        TextBox17.TabIndex = 348
        TextBox17.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox16
        ' 
        TextBox16.BackColor = SystemColors.Window
        TextBox16.Enabled = False
        TextBox16.Font = New Font(EncodedStrings.StringTable.GetString(564068), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox16.ForeColor = Color.Black
        TextBox16.Location = New Point(490, 616)
        TextBox16.Margin = New Padding(4)
        TextBox16.MaxLength = 20
        TextBox16.Name = EncodedStrings.StringTable.GetString(564112)
        TextBox16.Size = New Size(131, 21)
        TextBox16.TabIndex = 347
        TextBox16.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox15
        ' 
        TextBox15.BackColor = SystemColors.Window
        TextBox15.Enabled = False
        TextBox15.Font = New Font(EncodedStrings.StringTable.GetString(564134), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox15.ForeColor = Color.Black
        TextBox15.Location = New Point(300, 616)
        TextBox15.Margin = New Padding(4)
        TextBox15.MaxLength = 20
        TextBox15.Name = EncodedStrings.StringTable.GetString(564178)
        TextBox15.Size = New Size(131, 21)
        TextBox15.TabIndex = 346
        TextBox15.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox14
        ' 
        TextBox14.BackColor = SystemColors.Window
        TextBox14.Enabled = False
        TextBox14.Font = New Font(EncodedStrings.StringTable.GetString(564200), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox14.ForeColor = Color.Black
        TextBox14.Location = New Point(490, 591)
        TextBox14.Margin = New Padding(4)
        TextBox14.MaxLength = 20
        TextBox14.Name = EncodedStrings.StringTable.GetString(564244)
        TextBox14.Size = New Size(131, 21)
        TextBox14.TabIndex = 345
        TextBox14.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox13
        ' 
        TextBox13.BackColor = SystemColors.Window
        TextBox13.Enabled = False
        TextBox13.Font = New Font(EncodedStrings.StringTable.GetString(564266), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox13.ForeColor = Color.Black
        TextBox13.Location = New Point(300, 591)
        TextBox13.Margin = New Padding(4)
        TextBox13.MaxLength = 20
        TextBox13.Name = EncodedStrings.StringTable.GetString(564310)
        TextBox13.Size = New Size(131, 21)
        TextBox13.TabIndex = 344
        TextBox13.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox12
        ' 
        TextBox12.BackColor = SystemColors.Window
        TextBox12.Enabled = False
        TextBox12.Font = New Font(EncodedStrings.StringTable.GetString(564332), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox12.ForeColor = Color.Black
        TextBox12.Location = New Point(490, 516)
        TextBox12.Margin = New Padding(4)
        TextBox12.MaxLength = 20
        TextBox12.Name = EncodedStrings.StringTable.GetString(564376)
        TextBox12.Size = New Size(131, 21)
        TextBox12.TabIndex = 343
        TextBox12.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox11
        ' 
        TextBox11.BackColor = SystemColors.Info
        TextBox11.Font = New Font(EncodedStrings.StringTable.GetString(564398), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox11.ForeColor = Color.Black
        TextBox11.Location = New Point(300, 516)
        TextBox11.Margin = New Padding(4)
        TextBox11.MaxLength = 20
        TextBox11.Name = EncodedStrings.StringTable.GetString(564442)
        TextBox11.Size = New Size(131, 21)
        TextBox11.TabIndex = 342
        TextBox11.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox10
        ' 
        TextBox10.BackColor = SystemColors.Window
        TextBox10.Enabled = False
        TextBox10.Font = New Font(EncodedStrings.StringTable.GetString(564464), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox10.ForeColor = Color.Black
        TextBox10.Location = New Point(617, 442)
        TextBox10.Margin = New Padding(4)
        TextBox10.MaxLength = 20
        TextBox10.Name = EncodedStrings.StringTable.GetString(564508)
        TextBox10.Size = New Size(185, 21)
        TextBox10.TabIndex = 341
        TextBox10.TextAlign = HorizontalAlignment.Right
        ' 
        ' TextBox9
        ' 
        TextBox9.BackColor = SystemColors.Window
        TextBox9.Enabled = False
        TextBox9.Font = New Font(EncodedStrings.StringTable.GetString(564530), 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox9.ForeColor = Color.Black
        TextBox9.Location = New Point(617, 408)
        TextBox9.Margin = New Padding(4)
        TextBox9.MaxLength = 20
        TextBox9.Name = EncodedStrings.StringTable.GetString(564574)
        TextBox9.Size = New Size(185, 21)
        TextBox9.TabIndex = 340
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
