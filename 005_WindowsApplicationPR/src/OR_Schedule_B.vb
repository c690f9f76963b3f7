' Closes the form when its Cancel action is clicked, doing nothing else.
Partial Class OR_Schedule_B

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

End Class
