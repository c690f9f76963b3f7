' Part of a ribbon form class whose key handler turns an Enter press into other keystrokes.
Partial Friend Class PR_W2c_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm
#Region " Windows Form Designer generated code "
    Private Sub PR_W2c_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        ' Only the Enter key triggers this, and the keys sent are whatever string the lookup call
        ' returns.
        If e.KeyCode = Keys.Enter Then SendKeys.Send(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(856120))
    End Sub

#End Region

End Class
