''' <summary>
''' Closes this window when its cancel action's click handler runs.
''' </summary>
Friend Class PR_DirectDepositEmploeeInfo

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

End Class
