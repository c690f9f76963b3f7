' A ribbon-styled dialog that puts a chosen .mdf file path into TextBox1 and closes with OK or
' Cancel, so the caller reads DialogResult and the text box afterwards.
Imports MelneRex.MelneRex
Imports System.Data.SqlServerCe
Namespace Global.SettingsDialogs
Partial Friend Class AuxiliaryFormWindow1
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        ' DialogResult is set before Close so that a ShowDialog caller can see which button ended
        ' the dialog.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ActSelectDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActSelectDB.Click
        Dim _FileDialog As OpenFileDialog = New OpenFileDialog()
        _FileDialog.Filter = "MDF File (*.mdf)|*.mdf"
        ' If the user cancels the file picker, TextBox1 keeps its earlier text.
        If _FileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox1.Text = _FileDialog.FileName
        End If
    End Sub
End Class

End Namespace
