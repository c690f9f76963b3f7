''' <summary>
''' Form that applies the program-wide visual style on load, then gathers company information
''' through RetrieveInfomation; Cancel just closes it.
''' </summary>
Friend Class OR_WA

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub OR_WA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Call RetrieveInfomation()
    End Sub
    Private Sub RetrieveInfomation()
        ' Takes the global state, year and quarter as they are at call time, so later changes to
        ' those globals don't reach this run.
        Dim strState As String = g_strState
        Dim hshParam As Hashtable = New Hashtable()
        Dim strOR_Year As String = g_Year
        Dim strOR_Quarter As String = g_Quarter

        ' The hashtable starts empty and is passed as a reference, so anything
        ' RetrieveCompanyInfomation adds to it stays in this same object.
        Call RetrieveCompanyInfomation(hshParam)

    End Sub

End Class
