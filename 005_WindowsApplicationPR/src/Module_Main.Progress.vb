' Keeps at most one modeless progress window, held in m_frmProgress, open while long work runs:
' showing one first closes any earlier window, and closing it again does nothing.
Partial Module Module_Main
    Private m_frmProgress As Form

    ' A small window with a moving bar and the text given, shown while a long task runs, until
    ' PR_Close_ProgressBar.
    Friend Sub PR_Show_ProgressBar(ByVal strText As String)
        PR_Close_ProgressBar()
        ' The window has no control box and stays on top.
        m_frmProgress = New Form With {.FormBorderStyle = FormBorderStyle.FixedToolWindow, .StartPosition = FormStartPosition.CenterScreen,
                                       .ClientSize = New Size(300, 70), .Text = g_MSGText, .TopMost = True, .ControlBox = False}
        m_frmProgress.Controls.Add(New Label With {.Text = strText, .AutoSize = False, .Location = New Point(10, 8), .Size = New Size(280, 20)})
        m_frmProgress.Controls.Add(New ProgressBar With {.Style = ProgressBarStyle.Marquee, .Location = New Point(10, 36), .Size = New Size(280, 20)})
        m_frmProgress.Show()
        ' DoEvents lets the new window paint before the caller's long work blocks the UI thread.
        Application.DoEvents()
    End Sub

    Friend Sub PR_Close_ProgressBar()
        If m_frmProgress IsNot Nothing Then
            m_frmProgress.Close()
            ' Clearing the field makes a second close call do nothing.
            m_frmProgress = Nothing
        End If
    End Sub
End Module
