''' <summary>
''' Collects a date range, a first employee, a state, a sort order and two option choices, then
''' packs them with the public report fields into one comma-separated string in
''' g_strReportParameters and opens a print document dialog under report index 90. The four g_Custom
''' fields must hold values before the form is used, because Load shows the name and OK reads all
''' four. Load fills the grid column maps and the combo lists, CellChanged keeps the two grid cells
''' equal, and OK runs ValidateEntries first and stops on its first failure.
''' </summary>
Friend Class PR_CustomReport
    ' report ID
    Public g_CustomReportID As String = Nothing
    Public g_CustomReportName As String = Nothing
    Public g_CustomReportOrientation As String = Nothing
    Public g_CustomEmployeeInfo As String = Nothing
    Public g_CustomBodyInfo As String = Nothing

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub PR_CustomReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle

        ' Appending an empty string turns a Nothing name into "", so the text box never receives
        ' Nothing.
        Me.TextBox1.Text = g_CustomReportName & ""

        Dim l_Results As String

        l_Results = SQLText.PR_SELECT_DEFAULT_EMP_NUMBER_NAME
        GetEmployeeList(l_Results, True)
        ' The same employee list source is mapped with column 0 here and column 1 for the name
        ' list, so grid columns 1 and 2 present the employee rows by different fields.
        Dim l_EmpIDList As New C1.Win.C1FlexGrid.MultiColumnDictionary(l_Results, 0, False)

        Me.C1FlexGrid6.Cols(1).DataMap = l_EmpIDList

        l_Results = SQLText.PR_SELECT_DEFAULT_EMP_NAME_NUMBER
        GetEmployeeList(l_Results, False)
        Dim l_EmpNameList As New C1.Win.C1FlexGrid.MultiColumnDictionary(l_Results, 1, False)

        Me.C1FlexGrid6.Cols(2).DataMap = l_EmpNameList

        GetListEmploeeType(Me.ComboBox2, False)

        GetListSortOrder(Me.cmbSortOrder)

        GetCustomerStatesList(Me.cmbState)

        Me.cmbState.SelectedIndex = g_intDefaultIndexState_Setup

        ' Only the begin date gets a default; the end date keeps whatever the control already
        ' holds.
        Me.c1DateEdit1.Value = System.DateTime.Today

    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        If Not Me.ValidateEntries() Then
            Return
        End If

        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            Dim l_ReportName As String = String.Empty

            Dim l_C1PrintDocument1 As New WindowsApplication_PR.PR_ReportC1PrintDocument()
            Dim l_EmpInfo() As String

            '*********************************
            ' Open report from to date
            '*********************************
            Utility.g_ReportIndex = 90

            ' Every field, including the last, is followed by a comma, so the finished string
            ' always ends with a trailing comma and keeps a fixed field order for whatever reads
            ' it.
            l_ReportName = Me.g_CustomReportName & "," & Me.g_CustomReportOrientation & "," &
            Me.g_CustomEmployeeInfo & "," & Me.g_CustomBodyInfo & "," & Me.c1DateEdit1.Text & "," &
            Me.C1DateEdit2.Text & ","

            ' An empty display means no employee was picked, so a fixed placeholder is written
            ' instead and the field count stays the same.
            If Me.C1FlexGrid6.GetDataDisplay(0, 1).Length <> 0 Then
                Dim Results As String = Me.C1FlexGrid6(0, 1).ToString()

                ' The cell value is split on tabs and only the first piece goes into the string.
                l_EmpInfo = Results.Split(ControlChars.Tab)

                ' employee first and last name
                l_ReportName = l_ReportName & l_EmpInfo(0) & ","
            Else
                l_ReportName = l_ReportName & "First Employee,"
            End If

            If Me.cmbState.SelectedIndex < 0 Then
                l_ReportName = l_ReportName & "Select state code" & ","
            Else
                ' The state field carries the selected item's text, while sort order, 1099 void
                ' and void type carry only the index; for example, choosing the second sort entry
                ' appends "1,".
                l_ReportName = l_ReportName & Me.cmbState.SelectedItem & ","
            End If

            If Me.cmbSortOrder.SelectedIndex < 0 Then
                l_ReportName = l_ReportName & "Select sort order" & ","
            Else
                l_ReportName = l_ReportName & Me.cmbSortOrder.SelectedIndex & ","
            End If

            If Me.ComboBox1.SelectedIndex < 0 Then
                l_ReportName = l_ReportName & "Select 1099 void option" & ","
            Else
                l_ReportName = l_ReportName & Me.ComboBox1.SelectedIndex & ","
            End If

            If Me.ComboBox2.SelectedIndex < 0 Then
                l_ReportName = l_ReportName & "Select void Type" & ","
            Else
                l_ReportName = l_ReportName & Me.ComboBox2.SelectedIndex & ","
            End If

            ' The parameters are handed over through a shared global, so they have to be set
            ' before the dialog opens.
            g_strReportParameters = l_ReportName

            ' The dialog result is not acted on.
            If l_C1PrintDocument1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            End If
            ' The document is disposed whatever the dialog returned.
            l_C1PrintDocument1.Dispose()

        Catch ex As Exception
            MsgBox("Open Report - Error: " & ex.Message, MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    Private Sub C1FlexGrid6_CellChanged(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid6.CellChanged
        ' Editing column 1 copies its value into column 2; an edit in any other column copies
        ' column 2 back into column 1, so both cells hold the same employee.
        If e.Col = 1 Then
            Me.C1FlexGrid6(0, 2) = Me.C1FlexGrid6(0, 1)
        Else
            Me.C1FlexGrid6(0, 1) = Me.C1FlexGrid6(0, 2)
        End If
    End Sub

    Private Function ValidateEntries() As Boolean
        ' Both dates must parse before either format check runs, and each failure shows its own
        ' message.
        If Not IsDate(Me.c1DateEdit1.Text) Then
            AMEMessageBoxShow(0, "Invalid period begin date. Please re-enter.")
            Return False
        End If

        If Not IsDate(Me.C1DateEdit2.Text) Then
            AMEMessageBoxShow(0, "Invalid period end date. Please re-enter.")
            Return False
        End If

        If Not CheckExpiryDate(Me.c1DateEdit1.Text) Then
            AMEMessageBoxShow(0, "Invalid format date. " & _
                              "Format date MUST be (MM/DD/YYYY).")
            Return False
        End If

        If Not CheckExpiryDate(Me.C1DateEdit2.Text) Then
            AMEMessageBoxShow(0, "Invalid format date. " & _
                               "Format date MUST be (MM/DD/YYYY).")
            Return False
        End If

        Return True
    End Function

    Private Sub C1DateEdit1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1DateEdit1.Leave
        ' Only the call's side effects matter here, since its result is ignored.
        If NewValidationPayrollDate(Me.c1DateEdit1) Then

        End If
    End Sub

    Private Sub C1DateEdit2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1DateEdit2.Leave
        ' Both date edits are passed, so the end date can be checked alongside the begin date.
        If NewValidationPayrollDate(Me.c1DateEdit1, Me.C1DateEdit2, False) Then

        End If
    End Sub

    Private Sub ActSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim l_openfolderdialog As New FolderBrowserDialog

        If (l_openfolderdialog.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim l_DirectoryInfo As New System.IO.DirectoryInfo(l_openfolderdialog.SelectedPath)

            ' This overwrites the report name that Load put into TextBox1 with the full folder
            ' path.
            Me.TextBox1.Text = l_DirectoryInfo.FullName
        End If
    End Sub

    Private Sub PR_CustomReport_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Pressing Enter is turned into a Tab keystroke, so it moves focus to the next control.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

End Class
