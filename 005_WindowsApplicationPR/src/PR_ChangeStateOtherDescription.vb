''' <summary>
''' The name checks and reports print for the "state other" deduction (PR_Descriptions
''' AlternateName of description 21), changed by the user.
''' </summary>
Friend Class PR_ChangeStateOtherDescription
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' MaxLength limits only what the user types, not the text the Load handler sets.
    ''' </summary>
    Private ReadOnly TextBox1 As New TextBox With {.MaxLength = 50}
    Private WithEvents ActOk As New Button With {.Text = "Save"}
    Private WithEvents ActCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Me.Text = "State Other Description"
        Me.ClientSize = New Size(330, 100)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.CancelButton = ActCancel
        Dim lbl As New Label With {.Text = "Description", .AutoSize = True, .Location = New Point(15, 20)}
        TextBox1.SetBounds(100, 16, 210, 22)
        ActOk.SetBounds(140, 60, 80, 28) : ActCancel.SetBounds(230, 60, 80, 28)
        Me.Controls.AddRange(New Control() {lbl, TextBox1, ActOk, ActCancel})
    End Sub

    Private Sub PR_ChangeStateOtherDescription_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' Load and Save each open their own context, so Save reads the row again before changing
        ' it.
        Using db As New MyDatabaseContext(g_strConnectionString)
            Dim d = (From x In db.PR_Descriptions Where x.Id = PR_DeductionDefault._StateOther).FirstOrDefault
            ' Falls back to Description only when AlternateName is Nothing; the & "" turns a
            ' Nothing Description into an empty string.
            If d IsNot Nothing Then TextBox1.Text = If(d.AlternateName, d.Description) & ""
        End Using
    End Sub

    Private Sub ActOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActOk.Click
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
                Dim d = (From x In db.PR_Descriptions Where x.Id = PR_DeductionDefault._StateOther).FirstOrDefault
                ' When the row is missing, message 7 is shown and the form stays open.
                If d Is Nothing Then
                    AMEMessageBoxShow(7)
                    Exit Sub
                End If
                ' A blank box stores an empty string, not Nothing, so the next load shows it blank
                ' instead of Description.
                d.AlternateName = TextBox1.Text.Trim
                d.ChangedDate = Now
                ' If the submit fails, the Catch shows message 3 and the form stays open with the
                ' typed text.
                db.SubmitChanges()
            End Using
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            AMEMessageBoxShow(3)
        End Try
    End Sub

    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
End Class
