Partial Class PR_941_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.TextBox249 = New System.Windows.Forms.TextBox
        Me.TextBox248 = New System.Windows.Forms.TextBox
        Me.TextBox247 = New System.Windows.Forms.TextBox
        Me.TextBox246 = New System.Windows.Forms.TextBox
        Me.TextBox245 = New System.Windows.Forms.TextBox
        Me.RadioButton15 = New System.Windows.Forms.RadioButton
        Me.RadioButton14 = New System.Windows.Forms.RadioButton
        Me.RadioButton13 = New System.Windows.Forms.RadioButton
        Me.TextBox244 = New System.Windows.Forms.TextBox
        Me.TextBox243 = New System.Windows.Forms.TextBox
        Me.TextBox242 = New System.Windows.Forms.TextBox
        Me.TextBox241 = New System.Windows.Forms.TextBox
        Me.TextBox240 = New System.Windows.Forms.TextBox
        Me.TextBox239 = New System.Windows.Forms.TextBox
        Me.TextBox238 = New System.Windows.Forms.TextBox
        Me.TextBox237 = New System.Windows.Forms.TextBox
        Me.TextBox236 = New System.Windows.Forms.TextBox
        Me.TextBox235 = New System.Windows.Forms.TextBox
        Me.TextBox234 = New System.Windows.Forms.TextBox
        Me.TextBox233 = New System.Windows.Forms.TextBox
        Me.TextBox232 = New System.Windows.Forms.TextBox
        Me.TextBox231 = New System.Windows.Forms.TextBox
        Me.TextBox230 = New System.Windows.Forms.TextBox
        Me.TextBox229 = New System.Windows.Forms.TextBox
        Me.TextBox228 = New System.Windows.Forms.TextBox
        Me.TextBox227 = New System.Windows.Forms.TextBox
        Me.TextBox226 = New System.Windows.Forms.TextBox
        Me.TextBox225 = New System.Windows.Forms.TextBox
        Me.TextBox224 = New System.Windows.Forms.TextBox
        Me.TextBox223 = New System.Windows.Forms.TextBox
        Me.TextBox222 = New System.Windows.Forms.TextBox
        Me.TextBox221 = New System.Windows.Forms.TextBox
        Me.TextBox220 = New System.Windows.Forms.TextBox
        Me.TextBox219 = New System.Windows.Forms.TextBox
        Me.TextBox218 = New System.Windows.Forms.TextBox
        Me.TextBox217 = New System.Windows.Forms.TextBox
        Me.TextBox216 = New System.Windows.Forms.TextBox
        Me.TextBox215 = New System.Windows.Forms.TextBox
        Me.TextBox214 = New System.Windows.Forms.TextBox
        Me.TextBox212 = New System.Windows.Forms.TextBox
        Me.TextBox211 = New System.Windows.Forms.TextBox
        Me.TextBox213 = New System.Windows.Forms.TextBox
        Me.C1PictureBox6 = New C1.Win.C1Input.C1PictureBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TextBox188 = New System.Windows.Forms.TextBox
        Me.TextBox193 = New System.Windows.Forms.TextBox
        Me.TextBox194 = New System.Windows.Forms.TextBox
        Me.TextBox190 = New System.Windows.Forms.TextBox
        Me.TextBox189 = New System.Windows.Forms.TextBox
        Me.TextBox191 = New System.Windows.Forms.TextBox
        Me.TextBox192 = New System.Windows.Forms.TextBox
        Me.TextBox184 = New System.Windows.Forms.TextBox
        Me.TextBox185 = New System.Windows.Forms.TextBox
        Me.TextBox186 = New System.Windows.Forms.TextBox
        Me.TextBox168 = New System.Windows.Forms.TextBox
        Me.TextBox166 = New System.Windows.Forms.TextBox
        Me.TextBox167 = New System.Windows.Forms.TextBox
        Me.TextBox164 = New System.Windows.Forms.TextBox
        Me.TextBox165 = New System.Windows.Forms.TextBox
        Me.TextBox162 = New System.Windows.Forms.TextBox
        Me.TextBox163 = New System.Windows.Forms.TextBox
        Me.TextBox161 = New System.Windows.Forms.TextBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.C1PictureBox1 = New C1.Win.C1Input.C1PictureBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.TextBox34 = New System.Windows.Forms.TextBox
        Me.TextBox33 = New System.Windows.Forms.TextBox
        Me.TextBox32 = New System.Windows.Forms.TextBox
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.TextBox202 = New System.Windows.Forms.TextBox
        Me.TextBox203 = New System.Windows.Forms.TextBox
        Me.TextBox201 = New System.Windows.Forms.TextBox
        Me.TextBox200 = New System.Windows.Forms.TextBox
        Me.TextBox199 = New System.Windows.Forms.TextBox
        Me.TextBox198 = New System.Windows.Forms.TextBox
        Me.TextBox197 = New System.Windows.Forms.TextBox
        Me.TextBox196 = New System.Windows.Forms.TextBox
        Me.TextBox195 = New System.Windows.Forms.TextBox
        Me.TextBox187 = New System.Windows.Forms.TextBox
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.C1PictureBox5 = New C1.Win.C1Input.C1PictureBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TextBox210 = New System.Windows.Forms.TextBox
        Me.TextBox209 = New System.Windows.Forms.TextBox
        Me.TextBox208 = New System.Windows.Forms.TextBox
        Me.TextBox207 = New System.Windows.Forms.TextBox
        Me.TextBox206 = New System.Windows.Forms.TextBox
        Me.TextBox205 = New System.Windows.Forms.TextBox
        Me.TextBox204 = New System.Windows.Forms.TextBox
        Me.TextBox183 = New System.Windows.Forms.TextBox
        Me.TextBox182 = New System.Windows.Forms.TextBox
        Me.TextBox181 = New System.Windows.Forms.TextBox
        Me.TextBox180 = New System.Windows.Forms.TextBox
        Me.TextBox52 = New System.Windows.Forms.TextBox
        Me.TextBox51 = New System.Windows.Forms.TextBox
        Me.TextBox50 = New System.Windows.Forms.TextBox
        Me.TextBox49 = New System.Windows.Forms.TextBox
        Me.TextBox48 = New System.Windows.Forms.TextBox
        Me.TextBox47 = New System.Windows.Forms.TextBox
        Me.TextBox46 = New System.Windows.Forms.TextBox
        Me.TextBox45 = New System.Windows.Forms.TextBox
        Me.TextBox44 = New System.Windows.Forms.TextBox
        Me.TextBox43 = New System.Windows.Forms.TextBox
        Me.TextBox42 = New System.Windows.Forms.TextBox
        Me.TextBox41 = New System.Windows.Forms.TextBox
        Me.TextBox40 = New System.Windows.Forms.TextBox
        Me.TextBox39 = New System.Windows.Forms.TextBox
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.TextBox35 = New System.Windows.Forms.TextBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.C1PictureBox2 = New C1.Win.C1Input.C1PictureBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.TextBox179 = New System.Windows.Forms.TextBox
        Me.TextBox178 = New System.Windows.Forms.TextBox
        Me.TextBox177 = New System.Windows.Forms.TextBox
        Me.TextBox169 = New System.Windows.Forms.TextBox
        Me.TextBox170 = New System.Windows.Forms.TextBox
        Me.TextBox171 = New System.Windows.Forms.TextBox
        Me.TextBox172 = New System.Windows.Forms.TextBox
        Me.TextBox173 = New System.Windows.Forms.TextBox
        Me.TextBox174 = New System.Windows.Forms.TextBox
        Me.TextBox175 = New System.Windows.Forms.TextBox
        Me.TextBox176 = New System.Windows.Forms.TextBox
        Me.RadioButton9 = New System.Windows.Forms.RadioButton
        Me.RadioButton10 = New System.Windows.Forms.RadioButton
        Me.RadioButton11 = New System.Windows.Forms.RadioButton
        Me.RadioButton12 = New System.Windows.Forms.RadioButton
        Me.TextBox152 = New System.Windows.Forms.TextBox
        Me.TextBox151 = New System.Windows.Forms.TextBox
        Me.TextBox150 = New System.Windows.Forms.TextBox
        Me.TextBox149 = New System.Windows.Forms.TextBox
        Me.TextBox148 = New System.Windows.Forms.TextBox
        Me.TextBox147 = New System.Windows.Forms.TextBox
        Me.TextBox146 = New System.Windows.Forms.TextBox
        Me.TextBox145 = New System.Windows.Forms.TextBox
        Me.TextBox144 = New System.Windows.Forms.TextBox
        Me.TextBox143 = New System.Windows.Forms.TextBox
        Me.TextBox142 = New System.Windows.Forms.TextBox
        Me.TextBox141 = New System.Windows.Forms.TextBox
        Me.TextBox140 = New System.Windows.Forms.TextBox
        Me.TextBox139 = New System.Windows.Forms.TextBox
        Me.TextBox138 = New System.Windows.Forms.TextBox
        Me.TextBox137 = New System.Windows.Forms.TextBox
        Me.TextBox136 = New System.Windows.Forms.TextBox
        Me.TextBox135 = New System.Windows.Forms.TextBox
        Me.TextBox134 = New System.Windows.Forms.TextBox
        Me.TextBox133 = New System.Windows.Forms.TextBox
        Me.TextBox132 = New System.Windows.Forms.TextBox
        Me.TextBox131 = New System.Windows.Forms.TextBox
        Me.TextBox130 = New System.Windows.Forms.TextBox
        Me.TextBox129 = New System.Windows.Forms.TextBox
        Me.TextBox128 = New System.Windows.Forms.TextBox
        Me.TextBox127 = New System.Windows.Forms.TextBox
        Me.TextBox126 = New System.Windows.Forms.TextBox
        Me.TextBox125 = New System.Windows.Forms.TextBox
        Me.TextBox124 = New System.Windows.Forms.TextBox
        Me.TextBox123 = New System.Windows.Forms.TextBox
        Me.TextBox122 = New System.Windows.Forms.TextBox
        Me.TextBox121 = New System.Windows.Forms.TextBox
        Me.TextBox120 = New System.Windows.Forms.TextBox
        Me.TextBox119 = New System.Windows.Forms.TextBox
        Me.TextBox118 = New System.Windows.Forms.TextBox
        Me.TextBox117 = New System.Windows.Forms.TextBox
        Me.TextBox116 = New System.Windows.Forms.TextBox
        Me.TextBox115 = New System.Windows.Forms.TextBox
        Me.TextBox114 = New System.Windows.Forms.TextBox
        Me.TextBox113 = New System.Windows.Forms.TextBox
        Me.TextBox112 = New System.Windows.Forms.TextBox
        Me.TextBox111 = New System.Windows.Forms.TextBox
        Me.TextBox110 = New System.Windows.Forms.TextBox
        Me.TextBox109 = New System.Windows.Forms.TextBox
        Me.TextBox108 = New System.Windows.Forms.TextBox
        Me.TextBox107 = New System.Windows.Forms.TextBox
        Me.TextBox106 = New System.Windows.Forms.TextBox
        Me.TextBox105 = New System.Windows.Forms.TextBox
        Me.TextBox104 = New System.Windows.Forms.TextBox
        Me.TextBox103 = New System.Windows.Forms.TextBox
        Me.TextBox102 = New System.Windows.Forms.TextBox
        Me.TextBox101 = New System.Windows.Forms.TextBox
        Me.TextBox100 = New System.Windows.Forms.TextBox
        Me.TextBox99 = New System.Windows.Forms.TextBox
        Me.TextBox98 = New System.Windows.Forms.TextBox
        Me.TextBox97 = New System.Windows.Forms.TextBox
        Me.TextBox96 = New System.Windows.Forms.TextBox
        Me.TextBox95 = New System.Windows.Forms.TextBox
        Me.TextBox94 = New System.Windows.Forms.TextBox
        Me.TextBox93 = New System.Windows.Forms.TextBox
        Me.TextBox92 = New System.Windows.Forms.TextBox
        Me.TextBox91 = New System.Windows.Forms.TextBox
        Me.TextBox90 = New System.Windows.Forms.TextBox
        Me.TextBox89 = New System.Windows.Forms.TextBox
        Me.TextBox88 = New System.Windows.Forms.TextBox
        Me.TextBox87 = New System.Windows.Forms.TextBox
        Me.TextBox86 = New System.Windows.Forms.TextBox
        Me.TextBox85 = New System.Windows.Forms.TextBox
        Me.TextBox84 = New System.Windows.Forms.TextBox
        Me.TextBox83 = New System.Windows.Forms.TextBox
        Me.TextBox82 = New System.Windows.Forms.TextBox
        Me.TextBox81 = New System.Windows.Forms.TextBox
        Me.TextBox80 = New System.Windows.Forms.TextBox
        Me.TextBox79 = New System.Windows.Forms.TextBox
        Me.TextBox78 = New System.Windows.Forms.TextBox
        Me.TextBox77 = New System.Windows.Forms.TextBox
        Me.TextBox76 = New System.Windows.Forms.TextBox
        Me.TextBox75 = New System.Windows.Forms.TextBox
        Me.TextBox74 = New System.Windows.Forms.TextBox
        Me.TextBox73 = New System.Windows.Forms.TextBox
        Me.TextBox72 = New System.Windows.Forms.TextBox
        Me.TextBox71 = New System.Windows.Forms.TextBox
        Me.TextBox70 = New System.Windows.Forms.TextBox
        Me.TextBox69 = New System.Windows.Forms.TextBox
        Me.TextBox68 = New System.Windows.Forms.TextBox
        Me.TextBox67 = New System.Windows.Forms.TextBox
        Me.TextBox66 = New System.Windows.Forms.TextBox
        Me.TextBox65 = New System.Windows.Forms.TextBox
        Me.TextBox64 = New System.Windows.Forms.TextBox
        Me.TextBox63 = New System.Windows.Forms.TextBox
        Me.TextBox62 = New System.Windows.Forms.TextBox
        Me.TextBox61 = New System.Windows.Forms.TextBox
        Me.TextBox60 = New System.Windows.Forms.TextBox
        Me.TextBox59 = New System.Windows.Forms.TextBox
        Me.TextBox58 = New System.Windows.Forms.TextBox
        Me.TextBox57 = New System.Windows.Forms.TextBox
        Me.TextBox56 = New System.Windows.Forms.TextBox
        Me.TextBox55 = New System.Windows.Forms.TextBox
        Me.TextBox54 = New System.Windows.Forms.TextBox
        Me.TextBox53 = New System.Windows.Forms.TextBox
        Me.C1PictureBox3 = New C1.Win.C1Input.C1PictureBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.TextBox154 = New System.Windows.Forms.TextBox
        Me.TextBox155 = New System.Windows.Forms.TextBox
        Me.TextBox156 = New System.Windows.Forms.TextBox
        Me.TextBox157 = New System.Windows.Forms.TextBox
        Me.TextBox158 = New System.Windows.Forms.TextBox
        Me.TextBox159 = New System.Windows.Forms.TextBox
        Me.TextBox160 = New System.Windows.Forms.TextBox
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.TextBox153 = New System.Windows.Forms.TextBox
        Me.C1PictureBox4 = New C1.Win.C1Input.C1PictureBox
        Me.ActPrint = New C1.Win.C1Input.C1Button
        Me.ActCancel = New C1.Win.C1Input.C1Button
        Me.C1PdfDocument1 = New C1.C1Pdf.C1PdfDocument
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.C1PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.C1PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.C1PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.C1PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.C1PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.C1PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(499170), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SplitContainer1.Name = StringProtection.StringDecoder.Decode(499214)
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActPrint)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ActCancel)
        Me.SplitContainer1.Size = New System.Drawing.Size(1012, 691)
        Me.SplitContainer1.SplitterDistance = 868
        Me.SplitContainer1.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(0, 3)
        Me.TabControl1.Name = StringProtection.StringDecoder.Decode(499248)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(868, 688)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage6
        '
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.Controls.Add(Me.Panel6)
        Me.TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.TabPage6.Name = StringProtection.StringDecoder.Decode(499274)
        Me.TabPage6.Size = New System.Drawing.Size(860, 660)
        Me.TabPage6.TabIndex = 4
        Me.TabPage6.Text = StringProtection.StringDecoder.Decode(499294)
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.AutoScroll = True
        Me.Panel6.Controls.Add(Me.TextBox249)
        Me.Panel6.Controls.Add(Me.TextBox248)
        Me.Panel6.Controls.Add(Me.TextBox247)
        Me.Panel6.Controls.Add(Me.TextBox246)
        Me.Panel6.Controls.Add(Me.TextBox245)
        Me.Panel6.Controls.Add(Me.RadioButton15)
        Me.Panel6.Controls.Add(Me.RadioButton14)
        Me.Panel6.Controls.Add(Me.RadioButton13)
        Me.Panel6.Controls.Add(Me.TextBox244)
        Me.Panel6.Controls.Add(Me.TextBox243)
        Me.Panel6.Controls.Add(Me.TextBox242)
        Me.Panel6.Controls.Add(Me.TextBox241)
        Me.Panel6.Controls.Add(Me.TextBox240)
        Me.Panel6.Controls.Add(Me.TextBox239)
        Me.Panel6.Controls.Add(Me.TextBox238)
        Me.Panel6.Controls.Add(Me.TextBox237)
        Me.Panel6.Controls.Add(Me.TextBox236)
        Me.Panel6.Controls.Add(Me.TextBox235)
        Me.Panel6.Controls.Add(Me.TextBox234)
        Me.Panel6.Controls.Add(Me.TextBox233)
        Me.Panel6.Controls.Add(Me.TextBox232)
        Me.Panel6.Controls.Add(Me.TextBox231)
        Me.Panel6.Controls.Add(Me.TextBox230)
        Me.Panel6.Controls.Add(Me.TextBox229)
        Me.Panel6.Controls.Add(Me.TextBox228)
        Me.Panel6.Controls.Add(Me.TextBox227)
        Me.Panel6.Controls.Add(Me.TextBox226)
        Me.Panel6.Controls.Add(Me.TextBox225)
        Me.Panel6.Controls.Add(Me.TextBox224)
        Me.Panel6.Controls.Add(Me.TextBox223)
        Me.Panel6.Controls.Add(Me.TextBox222)
        Me.Panel6.Controls.Add(Me.TextBox221)
        Me.Panel6.Controls.Add(Me.TextBox220)
        Me.Panel6.Controls.Add(Me.TextBox219)
        Me.Panel6.Controls.Add(Me.TextBox218)
        Me.Panel6.Controls.Add(Me.TextBox217)
        Me.Panel6.Controls.Add(Me.TextBox216)
        Me.Panel6.Controls.Add(Me.TextBox215)
        Me.Panel6.Controls.Add(Me.TextBox214)
        Me.Panel6.Controls.Add(Me.TextBox212)
        Me.Panel6.Controls.Add(Me.TextBox211)
        Me.Panel6.Controls.Add(Me.TextBox213)
        Me.Panel6.Controls.Add(Me.C1PictureBox6)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = StringProtection.StringDecoder.Decode(499320)
        Me.Panel6.Size = New System.Drawing.Size(860, 660)
        Me.Panel6.TabIndex = 0
        '
        'TextBox249
        '
        Me.TextBox249.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox249.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(499336), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox249.ForeColor = System.Drawing.Color.Black
        Me.TextBox249.Location = New System.Drawing.Point(614, 351)
        Me.TextBox249.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox249.MaxLength = 20
        Me.TextBox249.Name = StringProtection.StringDecoder.Decode(499380)
        Me.TextBox249.Size = New System.Drawing.Size(82, 18)
        Me.TextBox249.TabIndex = 41
        Me.TextBox249.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox248
        '
        Me.TextBox248.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox248.Enabled = False
        Me.TextBox248.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(499404), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox248.ForeColor = System.Drawing.Color.Black
        Me.TextBox248.Location = New System.Drawing.Point(704, 307)
        Me.TextBox248.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox248.MaxLength = 20
        Me.TextBox248.Name = StringProtection.StringDecoder.Decode(499448)
        Me.TextBox248.Size = New System.Drawing.Size(82, 18)
        Me.TextBox248.TabIndex = 10
        Me.TextBox248.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox247
        '
        Me.TextBox247.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox247.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(499472), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox247.ForeColor = System.Drawing.Color.Black
        Me.TextBox247.Location = New System.Drawing.Point(614, 288)
        Me.TextBox247.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox247.MaxLength = 20
        Me.TextBox247.Name = StringProtection.StringDecoder.Decode(499516)
        Me.TextBox247.Size = New System.Drawing.Size(82, 18)
        Me.TextBox247.TabIndex = 9
        Me.TextBox247.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox246
        '
        Me.TextBox246.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox246.Enabled = False
        Me.TextBox246.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(499540), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox246.ForeColor = System.Drawing.Color.Black
        Me.TextBox246.Location = New System.Drawing.Point(614, 268)
        Me.TextBox246.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox246.MaxLength = 20
        Me.TextBox246.Name = StringProtection.StringDecoder.Decode(499584)
        Me.TextBox246.Size = New System.Drawing.Size(82, 18)
        Me.TextBox246.TabIndex = 8
        Me.TextBox246.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox245
        '
        Me.TextBox245.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox245.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(499608), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox245.ForeColor = System.Drawing.Color.Black
        Me.TextBox245.Location = New System.Drawing.Point(614, 248)
        Me.TextBox245.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox245.MaxLength = 20
        Me.TextBox245.Name = StringProtection.StringDecoder.Decode(499652)
        Me.TextBox245.Size = New System.Drawing.Size(82, 18)
        Me.TextBox245.TabIndex = 7
        Me.TextBox245.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(499676), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton15.ForeColor = System.Drawing.Color.Red
        Me.RadioButton15.Location = New System.Drawing.Point(595, 14)
        Me.RadioButton15.Name = StringProtection.StringDecoder.Decode(499720)
        Me.RadioButton15.Size = New System.Drawing.Size(204, 19)
        Me.RadioButton15.TabIndex = 2
        Me.RadioButton15.Text = StringProtection.StringDecoder.Decode(499750)
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(499806), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton14.ForeColor = System.Drawing.Color.Red
        Me.RadioButton14.Location = New System.Drawing.Point(350, 14)
        Me.RadioButton14.Name = StringProtection.StringDecoder.Decode(499850)
        Me.RadioButton14.Size = New System.Drawing.Size(204, 19)
        Me.RadioButton14.TabIndex = 1
        Me.RadioButton14.Text = StringProtection.StringDecoder.Decode(499880)
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Checked = True
        Me.RadioButton13.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(499936), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton13.ForeColor = System.Drawing.Color.Red
        Me.RadioButton13.Location = New System.Drawing.Point(47, 14)
        Me.RadioButton13.Name = StringProtection.StringDecoder.Decode(499980)
        Me.RadioButton13.Size = New System.Drawing.Size(253, 19)
        Me.RadioButton13.TabIndex = 0
        Me.RadioButton13.TabStop = True
        Me.RadioButton13.Text = StringProtection.StringDecoder.Decode(500010)
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'TextBox244
        '
        Me.TextBox244.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox244.Enabled = False
        Me.TextBox244.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(500082), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox244.ForeColor = System.Drawing.Color.Black
        Me.TextBox244.Location = New System.Drawing.Point(614, 645)
        Me.TextBox244.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox244.MaxLength = 20
        Me.TextBox244.Name = StringProtection.StringDecoder.Decode(500126)
        Me.TextBox244.Size = New System.Drawing.Size(82, 18)
        Me.TextBox244.TabIndex = 40
        Me.TextBox244.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox243
        '
        Me.TextBox243.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox243.Enabled = False
        Me.TextBox243.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(500150), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox243.ForeColor = System.Drawing.Color.Black
        Me.TextBox243.Location = New System.Drawing.Point(614, 495)
        Me.TextBox243.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox243.MaxLength = 20
        Me.TextBox243.Name = StringProtection.StringDecoder.Decode(500194)
        Me.TextBox243.Size = New System.Drawing.Size(82, 18)
        Me.TextBox243.TabIndex = 39
        Me.TextBox243.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox242
        '
        Me.TextBox242.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox242.Enabled = False
        Me.TextBox242.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(500218), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox242.ForeColor = System.Drawing.Color.Black
        Me.TextBox242.Location = New System.Drawing.Point(704, 968)
        Me.TextBox242.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox242.MaxLength = 20
        Me.TextBox242.Name = StringProtection.StringDecoder.Decode(500262)
        Me.TextBox242.Size = New System.Drawing.Size(82, 18)
        Me.TextBox242.TabIndex = 38
        Me.TextBox242.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox241
        '
        Me.TextBox241.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox241.Enabled = False
        Me.TextBox241.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(500286), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox241.ForeColor = System.Drawing.Color.Black
        Me.TextBox241.Location = New System.Drawing.Point(704, 948)
        Me.TextBox241.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox241.MaxLength = 20
        Me.TextBox241.Name = StringProtection.StringDecoder.Decode(500330)
        Me.TextBox241.Size = New System.Drawing.Size(82, 18)
        Me.TextBox241.TabIndex = 37
        Me.TextBox241.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox240
        '
        Me.TextBox240.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox240.Enabled = False
        Me.TextBox240.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(500354), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox240.ForeColor = System.Drawing.Color.Black
        Me.TextBox240.Location = New System.Drawing.Point(614, 919)
        Me.TextBox240.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox240.MaxLength = 20
        Me.TextBox240.Name = StringProtection.StringDecoder.Decode(500398)
        Me.TextBox240.Size = New System.Drawing.Size(82, 18)
        Me.TextBox240.TabIndex = 36
        Me.TextBox240.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox239
        '
        Me.TextBox239.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox239.Enabled = False
        Me.TextBox239.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(500422), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox239.ForeColor = System.Drawing.Color.Black
        Me.TextBox239.Location = New System.Drawing.Point(614, 900)
        Me.TextBox239.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox239.MaxLength = 20
        Me.TextBox239.Name = StringProtection.StringDecoder.Decode(500466)
        Me.TextBox239.Size = New System.Drawing.Size(82, 18)
        Me.TextBox239.TabIndex = 35
        Me.TextBox239.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox238
        '
        Me.TextBox238.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox238.Enabled = False
        Me.TextBox238.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(500490), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox238.ForeColor = System.Drawing.Color.Black
        Me.TextBox238.Location = New System.Drawing.Point(614, 881)
        Me.TextBox238.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox238.MaxLength = 20
        Me.TextBox238.Name = StringProtection.StringDecoder.Decode(500534)
        Me.TextBox238.Size = New System.Drawing.Size(82, 18)
        Me.TextBox238.TabIndex = 34
        Me.TextBox238.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox237
        '
        Me.TextBox237.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox237.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(500558), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox237.ForeColor = System.Drawing.Color.Black
        Me.TextBox237.Location = New System.Drawing.Point(704, 870)
        Me.TextBox237.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox237.MaxLength = 20
        Me.TextBox237.Name = StringProtection.StringDecoder.Decode(500602)
        Me.TextBox237.Size = New System.Drawing.Size(82, 18)
        Me.TextBox237.TabIndex = 33
        Me.TextBox237.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox236
        '
        Me.TextBox236.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox236.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(500626), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox236.ForeColor = System.Drawing.Color.Black
        Me.TextBox236.Location = New System.Drawing.Point(614, 855)
        Me.TextBox236.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox236.MaxLength = 20
        Me.TextBox236.Name = StringProtection.StringDecoder.Decode(500670)
        Me.TextBox236.Size = New System.Drawing.Size(82, 18)
        Me.TextBox236.TabIndex = 32
        Me.TextBox236.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox235
        '
        Me.TextBox235.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox235.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(500694), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox235.ForeColor = System.Drawing.Color.Black
        Me.TextBox235.Location = New System.Drawing.Point(614, 834)
        Me.TextBox235.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox235.MaxLength = 20
        Me.TextBox235.Name = StringProtection.StringDecoder.Decode(500738)
        Me.TextBox235.Size = New System.Drawing.Size(82, 18)
        Me.TextBox235.TabIndex = 31
        Me.TextBox235.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox234
        '
        Me.TextBox234.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox234.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(500762), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox234.ForeColor = System.Drawing.Color.Black
        Me.TextBox234.Location = New System.Drawing.Point(614, 813)
        Me.TextBox234.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox234.MaxLength = 20
        Me.TextBox234.Name = StringProtection.StringDecoder.Decode(500806)
        Me.TextBox234.Size = New System.Drawing.Size(82, 18)
        Me.TextBox234.TabIndex = 30
        Me.TextBox234.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox233
        '
        Me.TextBox233.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox233.Enabled = False
        Me.TextBox233.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(500830), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox233.ForeColor = System.Drawing.Color.Black
        Me.TextBox233.Location = New System.Drawing.Point(704, 772)
        Me.TextBox233.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox233.MaxLength = 20
        Me.TextBox233.Name = StringProtection.StringDecoder.Decode(500874)
        Me.TextBox233.Size = New System.Drawing.Size(82, 18)
        Me.TextBox233.TabIndex = 29
        Me.TextBox233.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox232
        '
        Me.TextBox232.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox232.Enabled = False
        Me.TextBox232.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(500898), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox232.ForeColor = System.Drawing.Color.Black
        Me.TextBox232.Location = New System.Drawing.Point(704, 750)
        Me.TextBox232.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox232.MaxLength = 20
        Me.TextBox232.Name = StringProtection.StringDecoder.Decode(500942)
        Me.TextBox232.Size = New System.Drawing.Size(82, 18)
        Me.TextBox232.TabIndex = 28
        Me.TextBox232.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox231
        '
        Me.TextBox231.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox231.Enabled = False
        Me.TextBox231.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(500966), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox231.ForeColor = System.Drawing.Color.Black
        Me.TextBox231.Location = New System.Drawing.Point(704, 728)
        Me.TextBox231.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox231.MaxLength = 20
        Me.TextBox231.Name = StringProtection.StringDecoder.Decode(501010)
        Me.TextBox231.Size = New System.Drawing.Size(82, 18)
        Me.TextBox231.TabIndex = 27
        Me.TextBox231.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox230
        '
        Me.TextBox230.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox230.Enabled = False
        Me.TextBox230.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(501034), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox230.ForeColor = System.Drawing.Color.Black
        Me.TextBox230.Location = New System.Drawing.Point(704, 706)
        Me.TextBox230.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox230.MaxLength = 20
        Me.TextBox230.Name = StringProtection.StringDecoder.Decode(501078)
        Me.TextBox230.Size = New System.Drawing.Size(82, 18)
        Me.TextBox230.TabIndex = 26
        Me.TextBox230.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox229
        '
        Me.TextBox229.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox229.Enabled = False
        Me.TextBox229.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(501102), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox229.ForeColor = System.Drawing.Color.Black
        Me.TextBox229.Location = New System.Drawing.Point(614, 685)
        Me.TextBox229.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox229.MaxLength = 20
        Me.TextBox229.Name = StringProtection.StringDecoder.Decode(501146)
        Me.TextBox229.Size = New System.Drawing.Size(82, 18)
        Me.TextBox229.TabIndex = 25
        Me.TextBox229.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox228
        '
        Me.TextBox228.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox228.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(501170), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox228.ForeColor = System.Drawing.Color.Black
        Me.TextBox228.Location = New System.Drawing.Point(614, 665)
        Me.TextBox228.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox228.MaxLength = 20
        Me.TextBox228.Name = StringProtection.StringDecoder.Decode(501214)
        Me.TextBox228.Size = New System.Drawing.Size(82, 18)
        Me.TextBox228.TabIndex = 24
        Me.TextBox228.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox227
        '
        Me.TextBox227.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox227.Enabled = False
        Me.TextBox227.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(501238), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox227.ForeColor = System.Drawing.Color.Black
        Me.TextBox227.Location = New System.Drawing.Point(614, 625)
        Me.TextBox227.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox227.MaxLength = 20
        Me.TextBox227.Name = StringProtection.StringDecoder.Decode(501282)
        Me.TextBox227.Size = New System.Drawing.Size(82, 18)
        Me.TextBox227.TabIndex = 23
        Me.TextBox227.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox226
        '
        Me.TextBox226.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox226.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(501306), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox226.ForeColor = System.Drawing.Color.Black
        Me.TextBox226.Location = New System.Drawing.Point(614, 605)
        Me.TextBox226.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox226.MaxLength = 20
        Me.TextBox226.Name = StringProtection.StringDecoder.Decode(501350)
        Me.TextBox226.Size = New System.Drawing.Size(82, 18)
        Me.TextBox226.TabIndex = 22
        Me.TextBox226.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox225
        '
        Me.TextBox225.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TextBox225.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(501374), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox225.ForeColor = System.Drawing.Color.Black
        Me.TextBox225.Location = New System.Drawing.Point(614, 575)
        Me.TextBox225.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox225.MaxLength = 20
        Me.TextBox225.Name = StringProtection.StringDecoder.Decode(501418)
        Me.TextBox225.Size = New System.Drawing.Size(82, 18)
        Me.TextBox225.TabIndex = 21
        Me.TextBox225.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox224
        '
        Me.TextBox224.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox224.Enabled = False
        Me.TextBox224.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(501442), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox224.ForeColor = System.Drawing.Color.Black
        Me.TextBox224.Location = New System.Drawing.Point(704, 556)
        Me.TextBox224.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox224.MaxLength = 20
        Me.TextBox224.Name = StringProtection.StringDecoder.Decode(501486)
        Me.TextBox224.Size = New System.Drawing.Size(82, 18)
        Me.TextBox224.TabIndex = 20
        Me.TextBox224.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox223
        '
        Me.TextBox223.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox223.Enabled = False
        Me.TextBox223.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(501510), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox223.ForeColor = System.Drawing.Color.Black
        Me.TextBox223.Location = New System.Drawing.Point(614, 542)
        Me.TextBox223.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox223.MaxLength = 20
        Me.TextBox223.Name = StringProtection.StringDecoder.Decode(501554)
        Me.TextBox223.Size = New System.Drawing.Size(82, 18)
        Me.TextBox223.TabIndex = 19
        Me.TextBox223.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox222
        '
        Me.TextBox222.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox222.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(501578), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox222.ForeColor = System.Drawing.Color.Black
        Me.TextBox222.Location = New System.Drawing.Point(614, 518)
        Me.TextBox222.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox222.MaxLength = 20
        Me.TextBox222.Name = StringProtection.StringDecoder.Decode(501622)
        Me.TextBox222.Size = New System.Drawing.Size(82, 18)
        Me.TextBox222.TabIndex = 18
        Me.TextBox222.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox221
        '
        Me.TextBox221.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox221.Enabled = False
        Me.TextBox221.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(501646), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox221.ForeColor = System.Drawing.Color.Black
        Me.TextBox221.Location = New System.Drawing.Point(614, 476)
        Me.TextBox221.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox221.MaxLength = 20
        Me.TextBox221.Name = StringProtection.StringDecoder.Decode(501690)
        Me.TextBox221.Size = New System.Drawing.Size(82, 18)
        Me.TextBox221.TabIndex = 17
        Me.TextBox221.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox220
        '
        Me.TextBox220.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox220.Font = New System.Drawing.Font(StringProtection.StringDecoder.Decode(501714), 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox220.ForeColor = System.Drawing.Color.Black
        Me.TextBox220.Location = New System.Drawing.Point(614, 457)
        Me.TextBox220.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox220.MaxLength = 20
        Me.TextBox220.Name = StringProtection.StringDecoder.Decode(501758)
        Me.TextBox220.Size = New System.Drawing.Size(82, 18)
        Me.TextBox220.TabIndex = 16
        Me.TextBox220.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox219
        '
        Me.TextBox219.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Call Me.InitializeComponentPart2()
        Call Me.InitializeComponentPart3()
        Call Me.InitializeComponentPart4()
        Call Me.InitializeComponentPart5()
        Call Me.InitializeComponentPart6()

    End Sub
End Class
