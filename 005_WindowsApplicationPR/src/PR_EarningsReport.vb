''' <summary>
''' Collects a date range, an employee, a state, a sort order and a ComboBox1 choice for a payroll
''' earnings report. Load fills two lookup columns of the employee grid, fills the sort and state
''' lists, and sets the start date to today. ActOk_Click checks that both dates convert. It then
''' packs the choices into one comma-separated string in g_strReportParameters and sets
''' g_ReportIndex. Both globals are set before PR_ReportC1PrintDocument is shown. The key and Leave
''' handlers keep the date boxes usable while the user types.
''' </summary>
Friend Class PR_EarningsReport
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub PR_EarningsReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        Dim cdic As C1.Win.C1FlexGrid.MultiColumnDictionary
        Dim strEmployee As String = " WHERE emp_IsEmployee=1 "

        ' The same filter backs two lookups on grid row 0: the first is keyed on column 0 for grid
        ' column 1, the second on column 1 for grid column 2.
        Call GetEmployeeList(strEmployee, True)

        cdic = New C1.Win.C1FlexGrid.MultiColumnDictionary(strEmployee, 0, False)
        C1FlexGrid6.Cols(1).DataMap = cdic

        ' Reset to the bare filter so the second call starts from the same WHERE clause as the
        ' first.
        strEmployee = " WHERE emp_IsEmployee=1 "
        Call GetEmployeeList(strEmployee, False)

        cdic = New C1.Win.C1FlexGrid.MultiColumnDictionary(strEmployee, 1, False)
        C1FlexGrid6.Cols(2).DataMap = cdic

        Call GetListSortOrder(cmbSortOrder)
        cmbSortOrder.SelectedIndex = 0

        Call GetCustomerStatesList(cmbState)

        cmbState.SelectedIndex = g_intDefaultIndexState_Setup

        c1DateEdit1.Value = Date.Today

    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        Dim rpt As PR_ReportC1PrintDocument = Nothing
        Dim strSQL As String
        Dim strVendor() As String

        If ValidateEntries() Then
            Try
                strSQL = String.Empty

                rpt = New PR_ReportC1PrintDocument

                ' Set together with g_strReportParameters before ShowDialog, so both are in place
                ' when the report opens.
                g_ReportIndex = 86

                ' Take the example of employee field E1, the first state in the list, sort index 2
                ' and ComboBox1 index 0. After the date range, the string continues as
                ' ",E1,<state>,2,0,", with one field per control.
                strSQL = c1DateEdit1.Text & " - " & C1DateEdit2.Text & ","

                If (C1FlexGrid6.GetDataDisplay(0, 1)).Length <> 0 Then
                    ' The grid cell holds a tab-separated lookup row, and only its first field
                    ' goes into the parameters.
                    strVendor = C1FlexGrid6(0, 1).ToString().Split(vbTab)
                    strSQL &= strVendor(0) & ","
                Else
                    strSQL &= " ,"
                End If

                If cmbState.SelectedIndex < 0 Then
                    strSQL &= ","
                Else
                    strSQL = strSQL & cmbState.SelectedItem & ","
                End If

                If cmbSortOrder.SelectedIndex < 0 Then
                    strSQL &= ","
                Else
                    strSQL = strSQL & cmbSortOrder.SelectedIndex & ","
                End If

                If ComboBox1.SelectedIndex < 0 Then
                    strSQL &= " "
                Else
                    strSQL = strSQL & ComboBox1.SelectedIndex & ","
                End If

                g_strReportParameters = strSQL
                If rpt.ShowDialog() = Windows.Forms.DialogResult.OK Then

                End If
            Catch ex As Exception
                MsgBox("Error in open PR Reports" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Finally
                ' Disposed in Finally, so the report is released whether it closed normally or
                ' threw.
                If rpt IsNot Nothing Then rpt.Dispose()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reading Value into a Date throws when the control holds no usable date. Each catch turns
    ''' that into a message and False, and the start date is checked first.
    ''' </summary>
    Private Function ValidateEntries() As Boolean
        Try
            Dim dtpFrom As Date = c1DateEdit1.Value
        Catch
            MessageBox.Show("Skal indberetes")
            Return False
        End Try

        Try
            Dim dtpTo As Date = C1DateEdit2.Value
        Catch
            MessageBox.Show("Skal indberetes")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Keeps both lookup columns of row 0 on the same value, whichever one the user edited.
    ''' </summary>
    Private Sub C1FlexGrid6_CellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid6.CellChanged
        If e.Col = 1 Then
            C1FlexGrid6(0, 2) = C1FlexGrid6(0, 1)
        Else
            C1FlexGrid6(0, 1) = C1FlexGrid6(0, 2)
        End If
    End Sub

    ''' <summary>
    ''' Enter with a parsable date moves focus on as Tab would, and otherwise clears the text.
    ''' </summary>
    Private Sub c1DateEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        If (Asc(e.KeyChar) = 13) Then
            If (IsDate(c1DateEdit1.Text)) Then
                Call SendKeys.Send("{TAB}")
            Else
                c1DateEdit1.Clear()
            End If
        End If
    End Sub

    Private Sub C1DateEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If (Asc(e.KeyChar) = 13) Then
            If (IsDate(C1DateEdit2.Text)) Then
                ' A start date later than the end date is copied into the end date, so the range
                ' is never reversed. Focus moves on in either case.
                If (IsDate(c1DateEdit1.Text) AndAlso CDate(c1DateEdit1.Text) > CDate(C1DateEdit2.Text)) Then
                    C1DateEdit2.Text = c1DateEdit1.Text
                    Call SendKeys.Send("{TAB}")
                Else
                    Call SendKeys.Send("{TAB}")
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
        ' Both date controls are passed, so the check can compare against the start date; the
        ' returned Boolean is not used.
        If NewValidationPayrollDate(c1DateEdit1, C1DateEdit2, False) Then
        End If
    End Sub
End Class
