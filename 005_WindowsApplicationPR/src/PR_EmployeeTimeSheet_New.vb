''' <summary>
''' Fills a grid with employee wage-sheet data when the form loads and refills it whenever CheckBox3
''' changes. On OK, the form hands the grid and the option checkbox states to a report dialog,
''' partly through shared globals, before showing it.
''' </summary>
Class PR_EmployeeTimeSheet_New

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub PR_EmployeeTimeSheet_New_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveEmployeeInfomationForWageSheet(C1FlexGrid1, False)
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        Try
            Dim strReportCriteria As String = String.Empty
            Dim rpt As New PR_ReportC1PrintDocument
            rpt.fgTemp1 = C1FlexGrid1
            g_ReportIndex = 78

            If RadioButton1.Checked = True Then
                ' Concatenating CheckState values yields their numbers (Unchecked 0, Checked 1,
                ' Indeterminate 2), so checking only CheckBox2 and CheckBox4 gives "1|0|1|0".
                strReportCriteria = CheckBox2.CheckState & "|" & CheckBox3.CheckState & "|" & CheckBox4.CheckState & "|" & CheckBox5.CheckState
            Else
                strReportCriteria = CheckBox2.CheckState & "|" & CheckBox3.CheckState & "|" & CheckBox4.CheckState & "|" & CheckBox5.CheckState
            End If

            g_strReportParameters = strReportCriteria
            If rpt.ShowDialog() = Windows.Forms.DialogResult.OK Then
            End If
            rpt.Dispose()
        Catch ex As Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        ' Loading the form passes False here, so the grid first matches an unchecked CheckBox3 and
        ' is then reloaded with its current state.
        RetrieveEmployeeInfomationForWageSheet(C1FlexGrid1, CheckBox3.Checked)
    End Sub
End Class
