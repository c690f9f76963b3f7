' Form that takes the program-wide visual style when it loads, then runs its retrieval step, and
' closes itself when the cancel action is clicked.
Imports System.Data.SqlServerCe
Imports System.Data.SqlClient
Imports C1.Win.C1Command
Imports C1.Win.C1Input
Imports System.Text.StringBuilder
Class NM_WWT_PV


    Private Sub RetrieveInfomation()

    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub NM_WWT_PV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Takes its look from the shared g_ProgramVisualStyle value rather than a setting of its
        ' own.
        Me.VisualStyle = g_ProgramVisualStyle

        RetrieveInfomation()
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click

    End Sub

End Class
