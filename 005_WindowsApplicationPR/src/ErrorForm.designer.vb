<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErrorForm
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    'The form overrides dispose to clean up the component list.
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
        Me.ActClose = New C1.Win.C1Input.C1Button()
        Me.ActOK = New C1.Win.C1Input.C1Button()
        Me.C1TextBox1 = New C1.Win.C1Input.C1TextBox()
        CType(Me.C1TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ActClose
        '
        Me.ActClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ActClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActClose.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActClose.Location = New System.Drawing.Point(340, 122)
        Me.ActClose.Margin = New System.Windows.Forms.Padding(4)
        Me.ActClose.Name = "ActClose"
        Me.ActClose.Size = New System.Drawing.Size(110, 35)
        Me.ActClose.TabIndex = 1
        Me.ActClose.Text = "&Close"
        Me.ActClose.UseVisualStyleBackColor = True
        '
        'ActOK
        '
        Me.ActOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ActOK.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.ActOK.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActOK.Location = New System.Drawing.Point(222, 122)
        Me.ActOK.Margin = New System.Windows.Forms.Padding(4)
        Me.ActOK.Name = "ActOK"
        Me.ActOK.Size = New System.Drawing.Size(110, 35)
        Me.ActOK.TabIndex = 0
        Me.ActOK.Text = "&Yes"
        Me.ActOK.UseVisualStyleBackColor = True
        Me.ActOK.Visible = False
        '
        'C1TextBox1
        '
        Me.C1TextBox1.AutoChangePosition = False
        Me.C1TextBox1.AutoSize = False
        Me.C1TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.C1TextBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1TextBox1.Location = New System.Drawing.Point(11, 12)
        Me.C1TextBox1.Multiline = True
        Me.C1TextBox1.Name = "C1TextBox1"
        Me.C1TextBox1.Size = New System.Drawing.Size(439, 103)
        Me.C1TextBox1.TabIndex = 2
        Me.C1TextBox1.TabStop = False
        Me.C1TextBox1.Tag = Nothing
        Me.C1TextBox1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'ErrorForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.CancelButton = Me.ActClose
        Me.CaptionFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientSize = New System.Drawing.Size(463, 170)
        Me.ControlBox = False
        Me.Controls.Add(Me.C1TextBox1)
        Me.Controls.Add(Me.ActOK)
        Me.Controls.Add(Me.ActClose)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ErrorForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FORM"
        Me.TopMost = True
        CType(Me.C1TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ActClose As C1.Win.C1Input.C1Button
    Friend WithEvents ActOK As C1.Win.C1Input.C1Button
    Friend WithEvents C1TextBox1 As C1.Win.C1Input.C1TextBox
End Class
