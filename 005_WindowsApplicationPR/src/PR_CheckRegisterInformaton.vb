''' <summary>
''' Shows a form where the user picks a checking account and a start and end date, fills a hidden
''' grid with payroll entries and their taxes for that account and range, and prints the grid as a
''' report. The grid is refreshed when the account changes, when Enter is pressed in the end date,
''' and again just before printing. The printing form is handed the grid directly. It also reads the
''' report number and the two date texts, joined by "|", from globals, so both must be set before
''' its dialog opens.
''' </summary>
Friend Class PR_CheckRegisterInformaton

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub PR_CheckRegisterInformaton_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VisualStyle = g_ProgramVisualStyle
        GetCheckingAccountList(ComboBox2)
        ' Setting the index raises SelectedIndexChanged and so runs a retrieval. It needs at least
        ' one account in the list.
        ComboBox2.SelectedIndex = 0
        c1DateEdit1.Value = Date.Today
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        If ValidateEntries() = True Then
            Try
                Dim strCriteria As String = String.Empty

                ' Retrieves again so the report matches the current dates and account even when
                ' Enter was never pressed in the end date.
                RetrieveCheckInfomation()
                Using ViewReport As New PR_ReportC1PrintDocument
                ViewReport.fgTemp1 = C1FlexGrid1
                g_ReportIndex = 73
                g_strReportParameters = c1DateEdit1.Text & "|" & C1DateEdit2.Text
                If ViewReport.ShowDialog = Windows.Forms.DialogResult.OK Then

                End If
                End Using
            Catch ex As Exception
                MsgBox("Error creating printing document: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

            End Try
        End If
    End Sub

    Private Function ValidateEntries() As Boolean

        Try
            ' Any failure to read the value as a Date counts as a missing entry and stops the
            ' print.
            Dim dDate1 As Date = c1DateEdit1.Value
        Catch
            MessageBox.Show("Please Enter check date.")
            Return False
        End Try

        Try
            Dim ddate2 As Date = C1DateEdit2.Value
        Catch
            MessageBox.Show("Please Enter a Valid check date.")
            Return False
        End Try


        Return True

    End Function

    Private Sub c1DateEdit1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        ' 13 is the Enter key. A valid date moves focus on, and an invalid one clears the box.
        If Asc(e.KeyChar) = 13 Then
            If IsDate(c1DateEdit1.Text) Then
                SendKeys.Send("{TAB}")
            Else
                c1DateEdit1.Clear()
            End If
        End If
    End Sub

    Private Sub C1DateEdit2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If Asc(e.KeyChar) = 13 Then
            If IsDate(C1DateEdit2.Text) Then
                ' A start later than the end pulls the end up to the start. For example, a start
                ' on the 5th and an end on the 3rd both become the 5th, so the range covers one
                ' day.
                If IsDate(c1DateEdit1.Text) AndAlso CDate(c1DateEdit1.Text) > CDate(C1DateEdit2.Text) Then
                    C1DateEdit2.Text = c1DateEdit1.Text
                    SendKeys.Send("{TAB}")
                    RetrieveCheckInfomation()
                Else
                    SendKeys.Send("{TAB}")
                    RetrieveCheckInfomation()
                End If
            Else
                C1DateEdit2.Clear()
            End If
        End If
    End Sub

    Private Sub c1DateEdit1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1DateEdit1.Leave
        If NewValidationPayrollDate(c1DateEdit1) Then

        End If
    End Sub

    Private Sub C1DateEdit2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1DateEdit2.Leave
        If NewValidationPayrollDate(c1DateEdit1, C1DateEdit2, True) Then

        End If
    End Sub

    Private Sub RetrieveCheckInfomation()
        ' Both dates must parse. Otherwise the grid keeps whatever it held before.
        If IsDate(c1DateEdit1.Text) And IsDate(C1DateEdit2.Text) Then
            Cursor.Current = Cursors.WaitCursor
            ' The combo box's selected value is the account key passed to the query.
            GetAllPayrollEntriesWithTaxes(C1FlexGrid1, CDate(c1DateEdit1.Text), CDate(C1DateEdit2.Text), CLng(ComboBox2.SelectedValue))

        End If
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        RetrieveCheckInfomation()
    End Sub
End Class
