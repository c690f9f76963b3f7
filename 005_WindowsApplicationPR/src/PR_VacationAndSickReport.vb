' Collects the options for a vacation and sick report and hands them to a shared report viewer. On
' load, a one-row employee grid gets two lookups, one by number and one by name, and the two
' output combos are filled. The CellChanged handler keeps those two lookup columns on the same
' employee. On OK, the date is validated, then the options are joined into one tab-separated
' string in a fixed field order. That string and the report index are written to shared globals
' before the viewer dialog opens.
Imports C1.Win.C1FlexGrid

Friend Class PR_VacationAndSickReport
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        If ValidateEntries() Then
            Try


                Dim strReportCriteria As String
                Dim oReportForm As PR_ReportC1PrintDocument
                Dim arrEmployee() As String
                strReportCriteria = String.Empty
                oReportForm = New PR_ReportC1PrintDocument
                g_ReportIndex = enumReportDescriptions.VacationSickReport
                ' Fields are date text, employee number, output format index, sort order index,
                ' CheckBox1 state and CheckBox2 state, and empty fields still add their tab. So
                ' six fields always reach the viewer, e.g. format index 2 with no sort selected
                ' gives "2", then a tab, then an empty sort field.
                strReportCriteria = c1DateEdit1.Text + vbTab
                If Me.C1FlexGrid6.GetDataDisplay(0, 1).Length <> 0 Then
                    ' The cell value is split on tabs, and only its first part is kept as the
                    ' employee number.
                    arrEmployee = Me.C1FlexGrid6.Item(0, 1).ToString().Split(vbTab)
                    strReportCriteria = strReportCriteria & arrEmployee(0) & vbTab
                Else
                    strReportCriteria = strReportCriteria & vbTab
                End If
                If cmbOutputFormat.SelectedIndex < 0 Then
                    strReportCriteria = strReportCriteria & vbTab
                Else
                    strReportCriteria = strReportCriteria & cmbOutputFormat.SelectedIndex & vbTab
                End If
                If cmbSortOrder.SelectedIndex < 0 Then
                    strReportCriteria = strReportCriteria & vbTab
                Else
                    strReportCriteria = strReportCriteria & cmbSortOrder.SelectedIndex & vbTab
                End If
                strReportCriteria = strReportCriteria & CheckBox1.CheckState & vbTab &
                    CheckBox2.CheckState
                ' Both globals must be set before ShowDialog, because the viewer is given no
                ' arguments here.
                g_strReportParameters = strReportCriteria
                Try
                    If oReportForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    End If
                Finally
                    ' Disposing in Finally releases the viewer form even if showing it throws.
                    oReportForm.Dispose()
                End Try
            Catch ex As Exception
                MsgBox("Vacation and Sick Report " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            End Try
        End If
    End Sub

    Private Sub PR_VacationAndSickReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim dm As MultiColumnDictionary
        Dim strSqlStatement As String
        '=== Set the theme of the form.
        Me.VisualStyle = g_ProgramVisualStyle

        strSqlStatement = "SELECT empl_no,empl_name FROM Employee ORDER BY empl_no"
        GetEmployeeList(strSqlStatement, True)
        ' Column 1 lists employees by number and displays column 0 of the map.
        dm = New MultiColumnDictionary(strSqlStatement, 0, False)
        Me.C1FlexGrid6.Cols(1).DataMap = dm

        strSqlStatement = "SELECT empl_no,empl_name FROM Employee ORDER BY empl_name"
        GetEmployeeList(strSqlStatement, False)
        ' Column 2 lists employees by name and displays column 1, so the user can pick by either.
        dm = New MultiColumnDictionary(strSqlStatement, 1, False)
        Me.C1FlexGrid6.Cols(2).DataMap = dm

        GetOutputFormatList(cmbOutputFormat)
        cmbOutputFormat.SelectedIndex = 0
        GetListSortOrder(cmbSortOrder)
        cmbSortOrder.SelectedIndex = 0
        c1DateEdit1.Value = Date.Today
    End Sub

    Private Sub C1FlexGrid6_CellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid6.CellChanged
        ' Copying the edited lookup column into the other keeps number and name on the same
        ' employee.
        If e.Col = 1 Then
            Me.C1FlexGrid6.Item(0, 2) = Me.C1FlexGrid6.Item(0, 1)
        Else
            Me.C1FlexGrid6.Item(0, 1) = Me.C1FlexGrid6.Item(0, 2)
        End If
    End Sub

    Private Sub C1FlexGrid6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1FlexGrid6.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is turned into Tab so it moves to the next control instead of being handled by
            ' the grid.
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Only the report date is checked, and employee, format and sort may be left empty.
    ''' </summary>
    Private Function ValidateEntries() As Boolean
        If IsDate(c1DateEdit1.Text) = False Then
            AMEMessageBoxShow(0, "Check report date!")
            Return False
        End If
        Return True
    End Function

    Private Sub c1DateEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        If Asc(e.KeyChar) = System.Windows.Forms.Keys.Enter Then
            If IsDate(c1DateEdit1.Text) Then
                SendKeys.Send("{TAB}")
            Else
                ' An invalid date is cleared on Enter and focus stays put, so the user must retype
                ' it.
                Me.c1DateEdit1.Clear()
            End If
        End If
    End Sub

    Private Sub c1DateEdit1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1DateEdit1.Leave
        If NewValidationPayrollDate(c1DateEdit1) = True Then
        End If
    End Sub

End Class
