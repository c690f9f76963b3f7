' Collects a pay period and report filters, then opens a payroll journal report. On load, the two
' employee columns of the grid get lookup maps built from employee lists, and the sort, state and
' department lists are filled. The From date defaults to today. OK first validates the dates, then
' stores a report index and a delimited parameter string in globals before showing the report
' form. The two employee columns are kept in sync so either one can be used to choose the
' employee.
Imports C1.Win.C1FlexGrid

Friend Class PR_Journal

    Private Sub PR_Journal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Dim strEmployee As String

        ' The constant row gives key 0 with a placeholder name, and the string is used as the
        ' dictionary source after GetEmployeeList has had it.
        strEmployee = "SELECT 0 AS [EmpNo], 'FirstLast' 'Name' "
        GetEmployeeList(strEmployee, True)

        Dim mcdFirst As New MultiColumnDictionary(strEmployee, 0, False)
        CType(C1FlexGrid6.Cols(1), C1.Win.C1FlexGrid.Column).DataMap = mcdFirst

        strEmployee = "SELECT 1 AS [EmpNo], 'LastFirst' 'Name', 'LastFirst' 'SortKey'  "
        GetEmployeeList(strEmployee, False)

        Dim mcdSecond As New MultiColumnDictionary(strEmployee, 1, False)
        CType(C1FlexGrid6.Cols(2), C1.Win.C1FlexGrid.Column).DataMap = mcdSecond

        ' Index 0 is selected right after filling, so each list needs at least one entry.
        GetListSortOrder(cmbSortOrder)
        cmbSortOrder.SelectedIndex = 0

        GetCustomerStatesList(cmbState)
        cmbState.SelectedIndex = g_intDefaultIndexState_Setup

        GetDepartmentList(ComboBox1)

        c1DateEdit1.Value = Date.Today

    End Sub
    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        If Not ValidateEntries() Then Return

        Try
            Dim strReportParameters As String = String.Empty
            Dim _Report As New PR_ReportC1PrintDocument

            'Select the Appropriate Report to be displayed
            If CheckBox2.Checked = True Then
                g_ReportIndex = 96
            Else
                g_ReportIndex = 8
            End If

            ' Fields are added in a fixed order, each followed by g_chrFS: From, To, employee,
            ' state, sort index, department, then eight check flags.
            strReportParameters = c1DateEdit1.Text & g_chrFS & C1DateEdit2.Text & g_chrFS

            If C1FlexGrid6.GetDataDisplay(0, 1).Length <> 0 Then
                ' The cell value holds tab-separated columns, and only the first part, the
                ' employee key, is sent. An empty cell sends 0.
                Dim s() As String = C1FlexGrid6(0, 1).ToString().Split(ControlChars.Tab)
                strReportParameters = strReportParameters & s(0) & g_chrFS
            Else
                strReportParameters = strReportParameters & "0" & g_chrFS
            End If

            ' If no state is chosen, -1 is sent rather than an empty field.
            If cmbState.SelectedIndex < 0 Then
                strReportParameters = strReportParameters & "-1" & g_chrFS
            Else
                strReportParameters = strReportParameters & cmbState.SelectedItem & g_chrFS
            End If

            If cmbSortOrder.SelectedIndex < 0 Then
                strReportParameters = strReportParameters & "0" & g_chrFS
            Else
                strReportParameters = strReportParameters & cmbSortOrder.SelectedIndex & g_chrFS
            End If

            ' This test is > 0 rather than < 0, so the first department entry is also sent as 0,
            ' the same as having no selection.
            If ComboBox1.SelectedIndex > 0 Then
                strReportParameters = strReportParameters & ComboBox1.SelectedValue & g_chrFS
            Else
                strReportParameters = strReportParameters & "0" & g_chrFS
            End If

            ' Booleans concatenate as "True" or "False". CheckBox3 comes last and has no trailing
            ' separator, so the flag order is not numeric.
            strReportParameters = strReportParameters & CheckBox1.Checked & g_chrFS &
                                  CheckBox2.Checked & g_chrFS &
                                  CheckBox4.Checked & g_chrFS &
                                  CheckBox5.Checked & g_chrFS &
                                  CheckBox6.Checked & g_chrFS &
                                  CheckBox7.Checked & g_chrFS &
                                  CheckBox8.Checked & g_chrFS &
                                  CheckBox3.Checked

            g_strReportParameters = strReportParameters

            ' The dialog result is not used, and the form is disposed once it closes.
            If _Report.ShowDialog = Windows.Forms.DialogResult.OK Then
            End If
            _Report.Dispose()

        Catch ex As Exception
            MsgBox("ActOK Error - " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub
    Private Sub C1FlexGrid6_CellChanged(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid6.CellChanged
        If e.Col = 1 Then
            ' Copying the value to the other column lets both columns show the same employee, each
            ' through its own map.
            C1FlexGrid6(0, 2) = C1FlexGrid6(0, 1)
        Else
            C1FlexGrid6(0, 1) = C1FlexGrid6(0, 2)
        End If
    End Sub
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Checks run in order: both dates must parse, then each must pass CheckExpiryDate. The first
    ''' failure shows its message and stops.
    ''' </summary>
    Private Function ValidateEntries() As Boolean

        If IsDate(c1DateEdit1.Text) = False Then
            AMEMessageBoxShow(7, " for Pay Period From Field")
            Return False
        End If

        If IsDate(C1DateEdit2.Text) = False Then
            AMEMessageBoxShow(8, " for Pay Period To Field")
            Return False
        End If

        If CheckExpiryDate(c1DateEdit1.Text) = False Then
            AMEMessageBoxShow(20, "")
            Return False
        End If
        If CheckExpiryDate(C1DateEdit2.Text) = False Then
            AMEMessageBoxShow(20, "")
            Return False
        End If

        Return True

    End Function

    Private Sub c1DateEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        ' Enter is turned into Tab, so moving on also triggers the Leave validation.
        If Asc(e.KeyChar) = Keys.Return Then SendKeys.Send("{Tab}")
    End Sub

    Private Sub C1DateEdit1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c1DateEdit1.Leave
        If NewValidationPayrollDate(c1DateEdit1) Then
        End If
    End Sub

    Private Sub C1DateEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If Asc(e.KeyChar) = Keys.Return Then SendKeys.Send("{Tab}")
    End Sub
    '-----------------------------------------------------------------------------------------
    Private Sub C1DateEdit2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1DateEdit2.Leave
        ' Unlike the From field, leaving the To field validates it together with the From date.
        If NewValidationPayrollDate(c1DateEdit1, C1DateEdit2, True) Then
        End If
    End Sub

End Class
