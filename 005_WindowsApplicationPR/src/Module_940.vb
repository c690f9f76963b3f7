''' <summary>
''' Opens one of four 940 forms as a modal dialog. Each sub shows the wait cursor, creates the form,
''' and blocks until the form closes. The dialog result is checked, but nothing is done on OK, so
''' every outcome is handled the same.
''' </summary>
Module Module_940
    Friend Sub OpenForm_940()
        Cursor.Current = Cursors.WaitCursor
        Dim myDetailForm As New PR_940_23

        If myDetailForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
    End Sub

    Friend Sub OpenOldForm_940()
        Cursor.Current = Cursors.WaitCursor
        Dim myDetailForm As New PR_940_20

        If myDetailForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
    End Sub

    Friend Sub OpenForm_940_25()
        Cursor.Current = Cursors.WaitCursor
        Dim myDetailForm As New PR_940_25

        If myDetailForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
    End Sub

    Friend Sub OpenForm_940_26()
        Cursor.Current = Cursors.WaitCursor
        Dim myDetailForm As New PR_940_26

        If myDetailForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
        End If
    End Sub
End Module
