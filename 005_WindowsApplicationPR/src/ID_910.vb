''' <summary>
''' Closes this window whenever the ActCancel control raises its Click event.
''' </summary>
Class ID_910

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
End Class
