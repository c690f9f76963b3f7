<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErrorForm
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
        Me.ActClose = New C1.Win.C1Input.C1Button()
        Me.ActOK = New C1.Win.C1Input.C1Button()
        Me.C1TextBox1 = New C1.Win.C1Input.C1TextBox()
        CType(Me.C1TextBox1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'ActClose
        '
        Me.ActClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActClose.Font = New System.Drawing.Font("Arial Unicode MS", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ActClose.Location = New System.Drawing.Point(340, 135)
        Me.ActClose.Margin = New System.Windows.Forms.Padding(4)
        Me.ActClose.Name = "ActClose"
        Me.ActClose.Size = New System.Drawing.Size(110, 35)
        Me.ActClose.TabIndex = 11
        Me.ActClose.Text = "Close[Esc]"
        Me.ActClose.UseVisualStyleBackColor = true
        '
        'ActOK
        '
        Me.ActOK.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.ActOK.Font = New System.Drawing.Font("Arial Unicode MS", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ActOK.Location = New System.Drawing.Point(222, 135)
        Me.ActOK.Margin = New System.Windows.Forms.Padding(4)
        Me.ActOK.Name = "ActOK"
        Me.ActOK.Size = New System.Drawing.Size(110, 35)
        Me.ActOK.TabIndex = 13
        Me.ActOK.Text = "Ok[Enter]"
        Me.ActOK.UseVisualStyleBackColor = true
        Me.ActOK.Visible = false
        '
        'C1TextBox1
        '
        Me.C1TextBox1.AutoChangePosition = false
        Me.C1TextBox1.AutoSize = false
        Me.C1TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.C1TextBox1.Font = New System.Drawing.Font("Arial Unicode MS", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.C1TextBox1.Location = New System.Drawing.Point(11, 12)
        Me.C1TextBox1.Multiline = true
        Me.C1TextBox1.Name = "C1TextBox1"
        Me.C1TextBox1.Size = New System.Drawing.Size(439, 116)
        Me.C1TextBox1.TabIndex = 16
        Me.C1TextBox1.Tag = Nothing
        Me.C1TextBox1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'ErrorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7!, 15!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ActClose
        Me.CaptionFont = New System.Drawing.Font("Arial Unicode MS", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ClientSize = New System.Drawing.Size(463, 183)
        Me.Controls.Add(Me.C1TextBox1)
        Me.Controls.Add(Me.ActOK)
        Me.Controls.Add(Me.ActClose)
        Me.Font = New System.Drawing.Font("Arial Unicode MS", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = true
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "ErrorForm"
        Me.ShowIcon = false
        Me.ShowInTaskbar = false
        Me.Text = "Message"
        CType(Me.C1TextBox1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents ActClose As C1.Win.C1Input.C1Button
    Friend WithEvents ActOK As C1.Win.C1Input.C1Button
    Friend WithEvents C1TextBox1 As C1.Win.C1Input.C1TextBox
End Class
