<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PR_ReportC1PrintDocument
    Inherits MelneRex.MelneRex.ReportC1PrintDocumentForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'PR_ReportC1PrintDocument
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(752, 563)
        Me.Name = "PR_ReportC1PrintDocument"
        Me.Text = "Payroll Report"
        Me.ResumeLayout(False)

    End Sub
End Class
