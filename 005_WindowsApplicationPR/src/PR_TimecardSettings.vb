' Edits the payroll overtime and doubletime thresholds kept in the PR_Setup row whose Id is 1.
' Loading the form reads that row into two radio buttons and four spinners. OK writes the controls
' back to the row and then closes the form, and Cancel closes it without writing. Each of the two
' data methods opens its own database context, and any error is shown in a message box rather than
' raised.
Imports C1.Win.C1Ribbon
Class PR_TimecardSettings

    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub PR_TimecardSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle
        ' Lets the form's KeyDown handler see Enter before the focused control does.
        Me.KeyPreview = True

        RetrieveTimecardSettings()

    End Sub

    Private Sub RetrieveTimecardSettings()

        Dim objTimecard As PR_Setup

        Try

            Dim objPRDB = New MyDatabaseContext(g_strConnectionString)

            objTimecard = Nothing
            ' First throws when no row has Id 1, so that case ends in the MSG001 message box
            ' below.
            objTimecard = (From objRate In objPRDB.PR_Setup
                             Where objRate.Id = 1
                             Select objRate).First

            If Not objTimecard Is Nothing Then

                With objTimecard

                    ' Any stored value other than 1 selects RadioButton2, so a saved 2 loads back
                    ' as RadioButton2.
                    If .OvertimeTypeCalculation = 1 Then
                        RadioButton1.Checked = True
                    Else
                        RadioButton2.Checked = True
                    End If

                    ' A value outside a spinner's Minimum to Maximum range throws here, leaving
                    ' this and the later spinners unset.
                    NumericUpDown1.Value = .DailyHoursOvertime
                    NumericUpDown2.Value = .DailyHoursDoubletime
                    NumericUpDown3.Value = .WeeklyHoursOvertime
                    NumericUpDown4.Value = .WeeklyHoursDoubletime

                    objTimecard = Nothing
                End With

            End If

        Catch ex As Exception
            MsgBox(MSG001 & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
        End Try

    End Sub

    Private Sub ActOk_Click(sender As Object, e As EventArgs) Handles ActOk.Click

        UpdateTimecardSettings()
        ' Runs even when the save failed and showed MSG003.
        Me.Close()

    End Sub

    Private Sub PR_TimecardSettings_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control, like Tab.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub UpdateTimecardSettings()

        Dim objTimecard As PR_Setup
        Try

            Dim objPRDB = New MyDatabaseContext(g_strConnectionString)

            objTimecard = Nothing
            ' The row is read again through this context so that SubmitChanges sends the edits
            ' made to it.
            objTimecard = (From objRate In objPRDB.PR_Setup
                             Where objRate.Id = 1
                             Select objRate).First

            If Not objTimecard Is Nothing Then

                With objTimecard

                    If RadioButton1.Checked = True Then
                        .OvertimeTypeCalculation = 1
                    Else
                        .OvertimeTypeCalculation = 2
                    End If

                    ' Convert.ToInt16 rounds half to even, so 8.5 becomes 8, and it throws above
                    ' 32767.
                    .DailyHoursOvertime = Convert.ToInt16(NumericUpDown1.Value)
                    .DailyHoursDoubletime = Convert.ToInt16(NumericUpDown2.Value)
                    .WeeklyHoursOvertime = Convert.ToInt16(NumericUpDown3.Value)
                    .WeeklyHoursDoubletime = Convert.ToInt16(NumericUpDown4.Value)

                    ' Date.Today holds the date with the time at midnight.
                    .ChangedDate = Date.Today

                End With

                objPRDB.SubmitChanges()

            End If

        Catch ex As Exception
            MsgBox(MSG003 & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
        End Try

    End Sub

End Class
