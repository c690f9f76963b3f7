' Gathers a date range, an optional employee, a sort order and a list of pre-tax types, then hands
' them to PR_ReportC1PrintDocument. Load fills the lookup maps and lists. ActOk_Click validates
' the dates, joins the choices into a tab-separated string in g_strReportParameters and sets
' g_ReportIndex to 75 before opening the report form as a dialog. The two employee cells in
' C1FlexGrid6 are kept equal, so picking by name or by id gives the same selection.
Imports C1.Win.C1FlexGrid
Friend Class PR_SummaryReport
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub PR_SummaryReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Dim strSQLString As String
        Dim dict As MultiColumnDictionary
        ' Load Employee Id List
        strSQLString = "SELECT LTRIM(RTRIM(EmpId)), LastName, FirstName FROM Employee WITH (NOLOCK) ORDER BY LastName, FirstName"
        ' Column 1 lets the user pick from employees ordered by last and first name. Column 2
        ' further down uses the same columns ordered by EmpId.
        GetEmployeeList(strSQLString, True)
        dict = New MultiColumnDictionary(strSQLString, 0, False)
        Me.C1FlexGrid6.Cols(1).DataMap = dict

        strSQLString = "SELECT LTRIM(RTRIM(EmpId)), LastName, FirstName FROM Employee WITH (NOLOCK) ORDER BY EmpId"
        GetEmployeeList(strSQLString, False)
        dict = New MultiColumnDictionary(strSQLString, 1, False)
        Me.C1FlexGrid6.Cols(2).DataMap = dict

        GetListSortOrder(Me.cmbSortOrder)
        Me.cmbSortOrder.SelectedIndex = 0
        Me.PreTaxTableSetup()
        Me.c1DateEdit1.Value = Today
    End Sub

    Private Sub PreTaxTableSetup()
        Dim dict As MultiColumnDictionary
        Dim nCount As Integer

        dict = New MultiColumnDictionary("", 1, False)
        GetPreTaxTypeList(dict)
        Me.C1FlexGrid2.Cols(1).DataMap = dict

        ' Numbers rows 1 to 6 in fixed column 0 as labels for six pre-tax type slots. Column 1 of
        ' those rows holds the chosen types.
        For nCount = 1 To 6
            Me.C1FlexGrid2(nCount, 0) = nCount
        Next
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        Dim strReportParameters As String
        Dim arrFirstName() As String
        If ValidateEntries() = True Then
            Try
                strReportParameters = String.Empty
                Dim frm As New PR_ReportC1PrintDocument
                g_ReportIndex = 75
                ' The fields go in this order: from date, to date, employee id, sort index, then
                ' one value per pre-tax row. Each field ends with a tab, even when it is empty, so
                ' every field keeps its position. For example, with no employee, sort index 0 and
                ' types A and B in the first two rows, the string starts "from\tto\t\t0\tA\tB\t".
                strReportParameters = c1DateEdit1.Text & Chr(9) & C1DateEdit2.Text & Chr(9)
                If Me.C1FlexGrid6.GetDataDisplay(0, 1).Length <> 0 Then
                    ' The cell value can hold several tab-joined parts. Only the first part, the
                    ' employee id, goes into the parameters.
                    arrFirstName = (C1FlexGrid6(0, 1).ToString).Split(vbTab)
                    strReportParameters = strReportParameters & arrFirstName(0) & Chr(9)
                Else
                    strReportParameters = strReportParameters & Chr(9)
                End If
                If Me.cmbSortOrder.SelectedIndex < 0 Then
                    strReportParameters = strReportParameters & Chr(9)
                Else
                    strReportParameters = strReportParameters & Me.cmbSortOrder.SelectedIndex & Chr(9)
                End If
                ' Walks every non-fixed row, so the number of pre-tax fields equals the grid's
                ' data row count. Empty rows still add a tab.
                For NumRow As Integer = Me.C1FlexGrid2.Rows.Fixed To Me.C1FlexGrid2.Rows.Count - 1
                    If IsNothing(Me.C1FlexGrid2(NumRow, 1)) = True Then
                        strReportParameters = strReportParameters & Chr(9)
                    Else
                        strReportParameters = strReportParameters & Me.C1FlexGrid2(NumRow, 1) & Chr(9)
                    End If
                Next
                g_strReportParameters = strReportParameters
                ' The dialog result is not used, and the form is disposed once it closes.
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                End If
                frm.Dispose()
            Catch ex As Exception
                MsgBox("Error on Display " & ex.Message, vbExclamation, g_MSGText)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Checks only that both date values convert with CDate. It does not compare the two dates.
    ''' </summary>
    Private Function ValidateEntries() As Boolean
        Dim Date1, Date2 As DateTime
        Try
            Date1 = CDate(c1DateEdit1.Value)
        Catch
            MessageBox.Show("Invalid Period from date entry!!!")
            Return (False)
        End Try

        Try
            Date2 = CDate(C1DateEdit2.Value)
        Catch
            MessageBox.Show("Invalid Period from date entry!!!")
            Return (False)
        End Try
        Return (True)

    End Function
    ''' <summary>
    ''' Copies the edited employee cell into the other column so both always hold the same key. Each
    ''' assignment fires this handler again for the other column.
    ''' </summary>
    Private Sub C1FlexGrid6_CellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid6.CellChanged
        If e.Col = 1 Then
            C1FlexGrid6(0, 2) = C1FlexGrid6(0, 1)
        Else
            C1FlexGrid6(0, 1) = C1FlexGrid6(0, 2)
        End If
    End Sub

    Private Sub c1DateEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            If IsDate(c1DateEdit1.Text) Then
                SendKeys.Send("{TAB}")
            Else
                c1DateEdit1.Clear()
            End If
        End If
    End Sub

    Private Sub C1DateEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            If IsDate(C1DateEdit2.Text) Then
                ' If the to-date is earlier than the from-date, it is set to the from-date. For
                ' example, from 03/10 and to 03/01 leaves both at 03/10.
                If IsDate(c1DateEdit1.Text) AndAlso CDate(c1DateEdit1.Text) > CDate(C1DateEdit2.Text) Then
                    Me.C1DateEdit2.Text = Me.c1DateEdit1.Text
                    SendKeys.Send("{TAB}")
                Else
                    SendKeys.Send("{TAB}")
                End If
            Else
                Me.C1DateEdit2.Clear()
            End If
        End If
    End Sub

    Private Sub c1DateEdit1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c1DateEdit1.Leave
        ' The Boolean result is unused, so this is called only for what NewValidationPayrollDate
        ' does to the control.
        If NewValidationPayrollDate(c1DateEdit1) = True Then
        End If
    End Sub

    Private Sub C1DateEdit2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1DateEdit2.Leave
        ' This call passes both date fields, which lets the to-date be checked against the
        ' from-date.
        If NewValidationPayrollDate(c1DateEdit1, C1DateEdit2, False) = True Then
        End If
    End Sub
End Class
