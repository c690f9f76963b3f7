Partial Class OR_OQ
    ' Controls that InitializeComponent creates; their declarations were missing.
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActPrint As C1.Win.C1Input.C1Button
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
End Class
