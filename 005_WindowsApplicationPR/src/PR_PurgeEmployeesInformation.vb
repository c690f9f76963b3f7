' Lists employees whose termination year is more than three years before the current year, lets
' the user tick rows, and purges the ticked rows after two Yes confirmations. Loading fills the
' grid, the checkbox ticks or clears every row, and editing is limited to the tick column. Each
' purge is done by the row's hidden Id, and the list is reloaded afterwards.
Imports C1.Win.C1Ribbon

Friend Class PR_PurgeEmployeesInformation

    Private Sub PR_PurgeEmployeesInformation_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control, the same as Tab.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub PR_PurgeEmployeesInformation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle

        Call RetrieveTerminatedEmployeesInfomation()

    End Sub

    Private Sub RetrieveTerminatedEmployeesInfomation()
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False

            ' Only the year is compared: if the current year is Y, a termination in year Y-4
            ' qualifies but one in Y-3 does not, whatever the month. Every row starts unticked.
            Dim qTerminatedEmplyees = (From gc In db.PR_EmployeeInfo
                                      Where gc.DateOfTermination IsNot Nothing AndAlso gc.DateOfTermination.Value.Year < Now.Year - 3
                                      Order By gc.EmpID
                                      Select Id = gc.Id, SelectedEmployee = False, gc.EmpID, gc.LName, gc.FName, gc.DateOfTermination).ToList

            Me.C1FlexGrid1.DataSource = qTerminatedEmplyees

            ' These indexes follow the Select's member order, so Id is column 1 and the tick flag
            ' is column 2.
            Me.C1FlexGrid1.Cols(1).Caption = "Id"
            Me.C1FlexGrid1.Cols(1).Visible = False
            Me.C1FlexGrid1.Cols(2).Caption = "Terminated"
            Me.C1FlexGrid1.Cols(3).Caption = "Employee ID"
            Me.C1FlexGrid1.Cols(4).Caption = "Last Name"
            Me.C1FlexGrid1.Cols(5).Caption = "First Name"
            Me.C1FlexGrid1.Cols(6).Caption = "Termination Date"

            Me.C1FlexGrid1.AutoSizeCols()
            Me.C1FlexGrid1.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Catch ex As Exception
            ' Clearing the grid means a failed load leaves no stale rows that could be purged.
            Me.C1FlexGrid1.DataSource = Nothing
            Using frmError As New ErrorForm
                frmError.g_strTextMSG = ex.Message
                frmError.ShowDialog()
            End Using
        End Try
    End Sub

    Private Sub ActPurge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPurge.Click
        Dim frmExit As New ErrorForm
        frmExit.g_blnFlagYes = True
        frmExit.g_strTextMSG = "Are you sure you want to purge all terminated employees information that are more than 3 years since termination?"
        ' The purge runs only if both dialogs return Yes.
        If frmExit.ShowDialog() = Windows.Forms.DialogResult.Yes Then
            Dim frmExit2 As New ErrorForm
            frmExit2.g_strTextMSG = "Warning! Purging terminated employees information can not be undone!" & _
                "                           ARE YOU REALLY SURE?"

            frmExit2.g_blnFlagYes = True
            If frmExit2.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                PurgeTerminatedEmployees()
            End If
        End If
    End Sub

    Private Sub PurgeTerminatedEmployees()

        ' Starting at Rows.Fixed skips header rows. Only visible rows whose column 2 is True are
        ' purged, using the Id text from column 1.
        For counter = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
            If C1FlexGrid1.Rows(counter).Visible AndAlso C1FlexGrid1(counter, 2) Then PurgeTerminatedEmployeeInformation(CStr(C1FlexGrid1(counter, 1)))
        Next

        ' Reloading drops purged rows from the grid and resets all ticks to False.
        Call RetrieveTerminatedEmployeesInfomation()

    End Sub

    Private Sub C1FlexGrid1_BeforeEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid1.BeforeEdit
        Select Case e.Col
            ' The empty case lets the edit go ahead; editing any other column is cancelled.
            Case 2
            Case Else
                e.Cancel = True
        End Select
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' Hidden rows are set too.
        For counter = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
            C1FlexGrid1(counter, 2) = CheckBox1.Checked
        Next
    End Sub

End Class
