' Closes the form when its cancel action is clicked.
Partial Class ME_941ME_21

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

End Class
