' Answers a Return key press by queuing another keystroke through SendKeys.
Partial Class PR_W2c_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm


    Private Sub PR_W2c_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        ' Other keys are ignored here, and Return itself is not marked handled.
        If e.KeyCode = Keys.Return Then SendKeys.Send(StringResources.Decoder.GetString(848802))
    End Sub
End Class
