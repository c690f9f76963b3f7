<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AR_ReportC1PrintDocument
    Inherits MelneRex.MelneRex.ReportC1PrintDocumentForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'AR_ReportC1PrintDocument
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 650)
        Me.Name = "AR_ReportC1PrintDocument"
        Me.Text = "Accounts Receivable Report"
        Me.ResumeLayout(False)

    End Sub
End Class
