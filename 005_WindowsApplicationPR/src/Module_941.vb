''' <summary>
''' Each procedure here shows a wait cursor, builds one PR_941 form and shows it as a modal dialog,
''' so the caller is blocked until the user closes it. The procedures share no state and need no
''' order of calls, and every one reads the dialog result without acting on it.
''' </summary>
Module Module_941
    '----- Open form 請繳日期1014250_匯出媒體 -----
    '941-21
    Friend Sub OpenForm_941_21()
        ' The wait cursor covers the time the form's constructor takes before the dialog appears.
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim _form As New PR_941_21
        ' The OK branch is empty, so the procedure ends the same way whatever button closes the
        ' dialog.
        If _form.ShowDialog = DialogResult.OK Then

        End If
    End Sub
    '941-21 Q2
    Friend Sub OpenForm_941_21_Q2()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim _form As New PR_941_21_Q2
        If _form.ShowDialog = DialogResult.OK Then

        End If
    End Sub
    '----- Open form 歇業關閉註銷申請書_匯出媒體 -----
    '941-22
    Friend Sub OpenForm_941_22()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim _form As New PR_941_22
        If _form.ShowDialog = DialogResult.OK Then

        End If
    End Sub


    Friend Sub OpenForm_941_24()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim _form As New PR_941_24
        If _form.ShowDialog = DialogResult.OK Then

        End If
    End Sub

    Friend Sub OpenForm_941_26()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim _form As New PR_941_26
        If _form.ShowDialog = DialogResult.OK Then

        End If
    End Sub
    Friend Sub OpenForm_941_23()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim _form As New PR_941_23
        If _form.ShowDialog = DialogResult.OK Then

        End If
    End Sub

    Friend Sub OpenForm_941_20()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim _form As New PR_941_21
        If _form.ShowDialog = DialogResult.OK Then

        End If
    End Sub
End Module
