<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IL_Schedule_P_24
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IL_Schedule_P_24))
        ActCancel = New C1.Win.C1Input.C1Button()
        ActPrint = New C1.Win.C1Input.C1Button()
        C1PdfDocument1 = New C1.C1Pdf.C1PdfDocument()
        SplitContainer1 = New System.Windows.Forms.SplitContainer()
        TextBox7 = New System.Windows.Forms.TextBox()
        TextBox6 = New System.Windows.Forms.TextBox()
        TextBox5 = New System.Windows.Forms.TextBox()
        TextBox4 = New System.Windows.Forms.TextBox()
        TextBox3 = New System.Windows.Forms.TextBox()
        C1FlexGrid1 = New C1.Win.C1FlexGrid.C1FlexGrid()
        TextBox2 = New System.Windows.Forms.TextBox()
        TextBox1 = New System.Windows.Forms.TextBox()
        C1PictureBox1 = New C1.Win.C1Input.C1PictureBox()
        CType(SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        SplitContainer1.Panel1.SuspendLayout()
        SplitContainer1.Panel2.SuspendLayout()
        SplitContainer1.SuspendLayout()
        CType(C1FlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(C1PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' ActCancel
        ' 
        ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        ActCancel.Font = New System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        ActCancel.Location = New System.Drawing.Point(17, 54)
        ActCancel.Margin = New System.Windows.Forms.Padding(4)
        ActCancel.Name = "ActCancel"
        ActCancel.Size = New System.Drawing.Size(110, 35)
        ActCancel.TabIndex = 3
        ActCancel.Text = "Cancel"
        ActCancel.UseVisualStyleBackColor = True
        ' 
        ' ActPrint
        ' 
        ActPrint.Font = New System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        ActPrint.Location = New System.Drawing.Point(17, 11)
        ActPrint.Margin = New System.Windows.Forms.Padding(4)
        ActPrint.Name = "ActPrint"
        ActPrint.Size = New System.Drawing.Size(110, 35)
        ActPrint.TabIndex = 0
        ActPrint.Text = "Print"
        ActPrint.UseVisualStyleBackColor = True
        ' 
        ' C1PdfDocument1
        ' 
        C1PdfDocument1.RotateAngle = 0F
        C1PdfDocument1.UseFileCaching = False
        ' 
        ' SplitContainer1
        ' 
        SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        SplitContainer1.Font = New System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        SplitContainer1.Location = New System.Drawing.Point(0, 0)
        SplitContainer1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        SplitContainer1.Name = "SplitContainer1"
        ' 
        ' SplitContainer1.Panel1
        ' 
        SplitContainer1.Panel1.AutoScroll = True
        SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Window
        SplitContainer1.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        SplitContainer1.Panel1.Controls.Add(TextBox7)
        SplitContainer1.Panel1.Controls.Add(TextBox6)
        SplitContainer1.Panel1.Controls.Add(TextBox5)
        SplitContainer1.Panel1.Controls.Add(TextBox4)
        SplitContainer1.Panel1.Controls.Add(TextBox3)
        SplitContainer1.Panel1.Controls.Add(C1FlexGrid1)
        SplitContainer1.Panel1.Controls.Add(TextBox2)
        SplitContainer1.Panel1.Controls.Add(TextBox1)
        SplitContainer1.Panel1.Controls.Add(C1PictureBox1)
        ' 
        ' SplitContainer1.Panel2
        ' 
        SplitContainer1.Panel2.Controls.Add(ActPrint)
        SplitContainer1.Panel2.Controls.Add(ActCancel)
        SplitContainer1.Size = New System.Drawing.Size(1012, 691)
        SplitContainer1.SplitterDistance = 868
        SplitContainer1.TabIndex = 2
        ' 
        ' TextBox7
        ' 
        TextBox7.BackColor = System.Drawing.SystemColors.Window
        TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox7.Enabled = False
        TextBox7.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        TextBox7.ForeColor = System.Drawing.Color.Black
        TextBox7.Location = New System.Drawing.Point(639, 244)
        TextBox7.Margin = New System.Windows.Forms.Padding(4)
        TextBox7.MaxLength = 0
        TextBox7.Name = "TextBox7"
        TextBox7.Size = New System.Drawing.Size(140, 22)
        TextBox7.TabIndex = 479
        TextBox7.Visible = False
        ' 
        ' TextBox6
        ' 
        TextBox6.BackColor = System.Drawing.SystemColors.Window
        TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox6.Enabled = False
        TextBox6.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        TextBox6.ForeColor = System.Drawing.Color.Black
        TextBox6.Location = New System.Drawing.Point(491, 244)
        TextBox6.Margin = New System.Windows.Forms.Padding(4)
        TextBox6.MaxLength = 0
        TextBox6.Name = "TextBox6"
        TextBox6.Size = New System.Drawing.Size(140, 22)
        TextBox6.TabIndex = 478
        TextBox6.Visible = False
        ' 
        ' TextBox5
        ' 
        TextBox5.BackColor = System.Drawing.SystemColors.Window
        TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox5.Enabled = False
        TextBox5.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        TextBox5.ForeColor = System.Drawing.Color.Black
        TextBox5.Location = New System.Drawing.Point(296, 244)
        TextBox5.Margin = New System.Windows.Forms.Padding(4)
        TextBox5.MaxLength = 0
        TextBox5.Name = "TextBox5"
        TextBox5.Size = New System.Drawing.Size(187, 22)
        TextBox5.TabIndex = 477
        TextBox5.Visible = False
        ' 
        ' TextBox4
        ' 
        TextBox4.BackColor = System.Drawing.SystemColors.Window
        TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox4.Enabled = False
        TextBox4.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        TextBox4.ForeColor = System.Drawing.Color.Black
        TextBox4.Location = New System.Drawing.Point(93, 244)
        TextBox4.Margin = New System.Windows.Forms.Padding(4)
        TextBox4.MaxLength = 0
        TextBox4.Name = "TextBox4"
        TextBox4.Size = New System.Drawing.Size(195, 22)
        TextBox4.TabIndex = 476
        TextBox4.Visible = False
        ' 
        ' TextBox3
        ' 
        TextBox3.BackColor = System.Drawing.SystemColors.Window
        TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox3.Enabled = False
        TextBox3.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        TextBox3.ForeColor = System.Drawing.Color.Black
        TextBox3.Location = New System.Drawing.Point(682, 77)
        TextBox3.Margin = New System.Windows.Forms.Padding(4)
        TextBox3.MaxLength = 0
        TextBox3.Name = "TextBox3"
        TextBox3.Size = New System.Drawing.Size(136, 22)
        TextBox3.TabIndex = 475
        ' 
        ' C1FlexGrid1
        ' 
        C1FlexGrid1.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        C1FlexGrid1.AllowEditing = False
        C1FlexGrid1.BackColor = System.Drawing.Color.White
        C1FlexGrid1.ColumnInfo = "10,1,0,0,0,80,Columns:0{Width:32;Style:""ForeColor:&H00FF0000&;TextAlign:CenterCenter;" &
    """}	"
        C1FlexGrid1.ExtendLastCol = True
        C1FlexGrid1.Font = New System.Drawing.Font("Arial", 9F)
        C1FlexGrid1.Location = New System.Drawing.Point(50, 244)
        C1FlexGrid1.Name = "C1FlexGrid1"
        C1FlexGrid1.Rows.Count = 1
        C1FlexGrid1.Rows.DefaultSize = 20
        C1FlexGrid1.Rows.Fixed = 0
        C1FlexGrid1.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        C1FlexGrid1.Size = New System.Drawing.Size(740, 439)
        C1FlexGrid1.StyleInfo = resources.GetString("C1FlexGrid1.StyleInfo")
        C1FlexGrid1.TabIndex = 448
        ' 
        ' TextBox2
        ' 
        TextBox2.BackColor = System.Drawing.SystemColors.Window
        TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox2.Enabled = False
        TextBox2.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        TextBox2.ForeColor = System.Drawing.Color.Black
        TextBox2.Location = New System.Drawing.Point(538, 170)
        TextBox2.Margin = New System.Windows.Forms.Padding(4)
        TextBox2.MaxLength = 0
        TextBox2.Name = "TextBox2"
        TextBox2.Size = New System.Drawing.Size(192, 22)
        TextBox2.TabIndex = 365
        ' 
        ' TextBox1
        ' 
        TextBox1.BackColor = System.Drawing.SystemColors.Window
        TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        TextBox1.Enabled = False
        TextBox1.Font = New System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        TextBox1.ForeColor = System.Drawing.Color.Black
        TextBox1.Location = New System.Drawing.Point(141, 170)
        TextBox1.Margin = New System.Windows.Forms.Padding(4)
        TextBox1.MaxLength = 0
        TextBox1.Name = "TextBox1"
        TextBox1.Size = New System.Drawing.Size(342, 22)
        TextBox1.TabIndex = 364
        ' 
        ' C1PictureBox1
        ' 
        C1PictureBox1.BackgroundImage = My.Resources.IL_Schedule_P_24
        C1PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        C1PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        C1PictureBox1.Location = New System.Drawing.Point(0, 0)
        C1PictureBox1.Name = "C1PictureBox1"
        C1PictureBox1.Size = New System.Drawing.Size(851, 1100)
        C1PictureBox1.TabIndex = 5
        C1PictureBox1.TabStop = False
        ' 
        ' IL_Schedule_P_24
        ' 
        AutoScaleDimensions = New System.Drawing.SizeF(7F, 15F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        CancelButton = ActCancel
        CaptionFont = New System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold)
        CausesValidation = False
        ClientSize = New System.Drawing.Size(1012, 691)
        Controls.Add(SplitContainer1)
        Font = New System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        KeyPreview = True
        Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        MaximizeBox = False
        MinimizeBox = False
        Name = "IL_Schedule_P_24"
        ShowIcon = False
        ShowInTaskbar = False
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        SplitContainer1.Panel1.ResumeLayout(False)
        SplitContainer1.Panel1.PerformLayout()
        SplitContainer1.Panel2.ResumeLayout(False)
        CType(SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        SplitContainer1.ResumeLayout(False)
        CType(C1FlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(C1PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActPrint As C1.Win.C1Input.C1Button
    Friend WithEvents C1PdfDocument1 As C1.C1Pdf.C1PdfDocument
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents C1PictureBox1 As C1.Win.C1Input.C1PictureBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
End Class
