''' <summary>
''' Shows a message dialog whose public fields must be set before it loads, because Load reads them
''' once to fill a read-only text box and show or hide ActOK.
''' </summary>
Friend Class ErrorForm
    Public g_strTextMSG As String = Nothing
    Public g_blnFlagYes As Boolean = False

    Private Sub ActClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActClose.Click
        Me.Close()
    End Sub

    Private Sub ErrorForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Me.ActOK.Visible = g_blnFlagYes
        ' With no message set, the text box keeps its designer text and stays enabled.
        If Not IsNothing(g_strTextMSG) Then
            Me.C1TextBox1.Text = g_strTextMSG.ToString
            Me.C1TextBox1.Enabled = False
        End If
    End Sub
End Class
