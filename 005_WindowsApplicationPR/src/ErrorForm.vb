' Message dialog configured through its public fields before it is shown. On load it applies the
' shared visual style and shows the OK button only when g_blnFlagYes is set, in which case Close
' is relabelled No. Any given text appears read-only.
Imports C1.Win.C1Input

Friend Class ErrorForm
    Public g_strTextMSG As String = Nothing
    Public g_blnFlagYes As Boolean = False

    Private Sub ActClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActClose.Click
        Me.Close()
    End Sub

    Private Sub ErrorForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ActOK.Visible = g_blnFlagYes
        If g_blnFlagYes Then ActClose.Text = "&No"

        If Not IsNothing(g_strTextMSG) Then
            C1TextBox1.Text = g_strTextMSG.ToString
            C1TextBox1.Enabled = False
        End If
    End Sub
End Class
