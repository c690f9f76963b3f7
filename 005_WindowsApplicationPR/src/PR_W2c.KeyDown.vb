' Reacts to Enter during key-down on this ribbon form by sending keystrokes.
Partial Class PR_W2c
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub PR_W2c_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Only Enter triggers SendKeys; other keys do nothing here.
        If e.KeyCode = Keys.Enter Then : SendKeys.Send("") : End If
    End Sub

End Class
