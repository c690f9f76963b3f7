' Collects the options for one report: a start and end date, an employee, two check boxes and a
' sort order. On OK these are packed into a tab-delimited parameter string in a global, the global
' report index is set, and a report document is shown as a dialog. The load handler fills the
' employee grid and sets defaults. The grid and key handlers keep the employee columns and the
' dates consistent while the user edits.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input

Friend Class PR_SimpleIRAReport

    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActCancel.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Each employee column gets its own MultiColumnDictionary from a list that begins with an "All
    ''' Employees" entry. Column 1 displays field 0 of each record and column 2 displays field 1.
    ''' </summary>
    Private Sub PR_SimpleIRAReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle
        Dim tmpDictEmployeeNumber As MultiColumnDictionary
        Dim tmpDictEmployeeName As MultiColumnDictionary
        Dim strEmplList As String = "All Employees" + vbTab
        Call GetEmployeeList(strEmplList, True)
        tmpDictEmployeeNumber = New MultiColumnDictionary(strEmplList, 0, False)
        Me.C1FlexGrid6.Cols(1).DataMap = tmpDictEmployeeNumber
        ' The string is reset to the same prefix before the second call, so the name list starts
        ' the same way as the number list.
        strEmplList = "All Employees" + vbTab
        Call GetEmployeeList(strEmplList, False)
        tmpDictEmployeeName = New MultiColumnDictionary(strEmplList, 1, False)
        Me.C1FlexGrid6.Cols(2).DataMap = tmpDictEmployeeName


        '' load sort field list
        Call GetListSortOrder(Me.cmbSortOrder)
        ' Index 0 is the default here, and ActOk also falls back to 0 when nothing is selected.
        Me.cmbSortOrder.SelectedIndex = 0

        Me.c1DateEdit1.Value = Date.Today

    End Sub

    Private Sub ActOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActOk.Click

        If (ValidateEntries()) = False Then
            Exit Sub
        End If

        Try

            Dim strParam As String = String.Empty
            Dim appcrReport As PR_ReportC1PrintDocument
            appcrReport = New PR_ReportC1PrintDocument()

            g_ReportIndex = 72
            ' The fields are start date, end date, employee key, first check state, second check
            ' state, then the sort index closed by "|". For example, checks 1 and 0 with sort 2
            ' end as "1", tab, "0", tab, "2|".
            strParam = c1DateEdit1.Text & vbTab & C1DateEdit2.Text & vbTab

            ' An empty display means no employee is chosen. An empty field is still appended so
            ' later fields keep their positions. Otherwise the cell value is split on tabs and its
            ' first field is used.
            If ((Me.C1FlexGrid6.GetDataDisplay(0, 1)).Length <> 0) Then
                Dim strgrid As String = Me.C1FlexGrid6.Item(0, 1).ToString
                Dim strRecord() As String = strgrid.Split(vbTab)
                strParam = strParam & strRecord(0) & vbTab
            Else
                strParam = strParam & "" & vbTab
            End If

            ' CheckState concatenates as its numeric value.
            strParam = strParam & Me.CheckBox1.CheckState & vbTab & Me.CheckBox2.CheckState & vbTab

            If (Me.cmbSortOrder.SelectedIndex < 0) Then
                strParam = strParam & "0|"
            Else
                strParam = strParam & Me.cmbSortOrder.SelectedIndex & "|"
            End If

            ' Both globals are assigned before ShowDialog, the only point where the report runs in
            ' this code.
            g_strReportParameters = strParam

            If appcrReport.ShowDialog() = Windows.Forms.DialogResult.OK Then

            End If 'endIf ShowDialog()
            appcrReport.Dispose()

        Catch ex As Exception
            MsgBox("Error - " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try 'EndTry 

    End Sub

    ''' <summary>
    ''' CDate throws on values it cannot convert. The start date is checked first, so at most one
    ''' message appears, and True is returned only when both dates convert.
    ''' </summary>
    Private Function ValidateEntries() As Boolean

        '' Check the start date
        Try
            Dim tmpdate As Date = CDate(c1DateEdit1.Value)
        Catch
            MessageBox.Show("Invalid Start Date")
            Return False
        End Try

        '' Check the end date
        Try
            Dim tmpdate As Date = CDate(C1DateEdit2.Value)
        Catch
            MessageBox.Show("Invalid End Date")
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Row 0 holds the selection. Editing either column copies its value into the other, so number
    ''' and name always point at the same entry.
    ''' </summary>
    Private Sub C1FlexGrid6_CellChanged(ByVal sender As Object, _
    ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid6.CellChanged
        If e.Col = 1 Then
            Me.C1FlexGrid6(0, 2) = Me.C1FlexGrid6(0, 1)
        Else
            Me.C1FlexGrid6(0, 1) = Me.C1FlexGrid6(0, 2)
        End If
    End Sub

    Private Sub c1DateEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c1DateEdit1.KeyPress

        ' Enter on a valid date moves focus with a Tab keystroke; an invalid entry is cleared
        ' instead.
        If Asc(e.KeyChar) = Keys.Enter Then
            If (IsDate(c1DateEdit1.Text) = True) Then
                'Return check true, send tab
                SendKeys.Send("{TAB}")
            Else
                'Return is false, clear field
                c1DateEdit1.Clear()
            End If
        End If

    End Sub

    Private Sub C1DateEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit2.KeyPress

        If Asc(e.KeyChar) = Keys.Enter Then
            If (IsDate(C1DateEdit2.Text) = True) Then
                'Return check true, send tab
                If (IsDate(c1DateEdit1.Text) AndAlso DateDiff(DateInterval.Day, (CDate(c1DateEdit1.Text)), (CDate(C1DateEdit2.Text))) < 0) Then
                    C1DateEdit2.Text = c1DateEdit1.Text
                    SendKeys.Send("{TAB}")
                Else
                    SendKeys.Send("{TAB}")
                End If
            Else
                'Return is false, clear field
                C1DateEdit2.Clear()
            End If
        End If

    End Sub

    Private Sub c1DateEdit1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1DateEdit1.Leave

        ' Only the call matters; its Boolean result is not acted on.
        If Module_DateFormat.NewValidationPayrollDate(c1DateEdit1) Then
        End If

    End Sub

    Private Sub C1DateEdit2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1DateEdit2.Leave

        ' The end date is checked together with the start date, again ignoring the result.
        If Module_DateFormat.NewValidationPayrollDate(c1DateEdit1, C1DateEdit2, True) Then
        End If

    End Sub

End Class
