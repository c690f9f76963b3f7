' Clicking the cancel action closes this form through its Click handler.
Imports C1.Win.C1FlexGrid

Class CO_UITR_1

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
End Class
