''' <summary>
''' Print position of the pre-printed forms: for the form chosen, the horizontal and vertical
''' offsets its printing adds (GetAdjustFormInformation), saved to AdjustForms.xml.
''' </summary>
Friend Class PR_AdjustForm
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' The drop-down list style keeps ComboBox1.Text to the names GetAdjustList loads, and that
    ''' text is the key for both the read and the save.
    ''' </summary>
    Private WithEvents ComboBox1 As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    ''' <summary>
    ''' Offsets run from -500 to 500 in both directions; a stored value outside this range is
    ''' clamped when it is shown.
    ''' </summary>
    Private ReadOnly nudX As New NumericUpDown With {.Minimum = -500, .Maximum = 500}
    Private ReadOnly nudY As New NumericUpDown With {.Minimum = -500, .Maximum = 500}
    Private WithEvents ActOk As New Button With {.Text = "Save"}
    Private WithEvents ActCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Me.Text = "Adjust Forms"
        Me.ClientSize = New Size(330, 160)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.CancelButton = ActCancel
        Dim lblForm As New Label With {.Text = "Form", .AutoSize = True, .Location = New Point(15, 20)}
        Dim lblX As New Label With {.Text = "Horizontal", .AutoSize = True, .Location = New Point(15, 54)}
        Dim lblY As New Label With {.Text = "Vertical", .AutoSize = True, .Location = New Point(15, 86)}
        ComboBox1.SetBounds(100, 16, 200, 22) : nudX.SetBounds(100, 50, 80, 22) : nudY.SetBounds(100, 82, 80, 22)
        ActOk.SetBounds(140, 120, 80, 28) : ActCancel.SetBounds(230, 120, 80, 28)
        Me.Controls.AddRange(New Control() {lblForm, ComboBox1, lblX, nudX, lblY, nudY, ActOk, ActCancel})
    End Sub

    Private Sub PR_AdjustForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle
        GetAdjustList(ComboBox1)
        ' Setting the index raises SelectedIndexChanged, which fills both offsets; with an empty
        ' list the boxes stay at zero and Save does nothing.
        If ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim x, y As Integer
        GetAdjustFormInformation(ComboBox1.Text, x, y)
        ' Value throws outside Minimum to Maximum, so the stored value is clamped first; for
        ' example, a stored 650 shows as 500 and is saved as 500.
        nudX.Value = Math.Max(nudX.Minimum, Math.Min(nudX.Maximum, x))
        nudY.Value = Math.Max(nudY.Minimum, Math.Min(nudY.Maximum, y))
    End Sub

    Private Sub ActOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActOk.Click
        If ComboBox1.SelectedIndex < 0 Then Exit Sub
        SaveAdjustFormInformation(ComboBox1.Text, CInt(nudX.Value), CInt(nudY.Value))
        ' Setting DialogResult to OK tells the caller a save happened; Cancel leaves it as Cancel.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
End Class
