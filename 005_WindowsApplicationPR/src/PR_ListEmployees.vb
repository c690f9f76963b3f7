' Builds a read-only employee grid and two buttons in code, then fills the grid on load from the
' database. Rows are sorted with employees lacking a termination date first, then by last and
' first name. Print hands this same grid to the report form, which is shown modally and disposed
' when it closes.
Imports C1.Win.C1FlexGrid

''' <summary>
''' The employee list: every employee with number, name, kind, state and hire date, active ones
''' first; Print shows the list in the report viewer.
''' </summary>
Friend Class PR_ListEmployees
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private ReadOnly C1FlexGrid1 As New C1FlexGrid With {.Dock = DockStyle.Top, .Height = 400, .AllowEditing = False}
    Private WithEvents ActPrint As New Button With {.Text = "Print"}
    Private WithEvents ActCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Me.Text = "Employee List"
        Me.ClientSize = New Size(640, 450)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.CancelButton = ActCancel
        ' The buttons sit in the 50 pixels below the 400-pixel grid docked at the top.
        ActPrint.SetBounds(450, 412, 80, 28) : ActCancel.SetBounds(540, 412, 80, 28)
        Me.Controls.AddRange(New Control() {C1FlexGrid1, ActPrint, ActCancel})
    End Sub

    Private Sub PR_ListEmployees_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle
        C1FlexGrid1.Cols.Count = 5
        ' One row that is also fixed leaves only the caption row, so each employee is appended
        ' after it.
        C1FlexGrid1.Rows.Count = 1
        C1FlexGrid1.Rows.Fixed = 1
        C1FlexGrid1.Cols.Fixed = 0
        Dim captions() As String = {"Employee #", "Name", "Type", "State", "Hired"}
        For c As Integer = 0 To captions.Length - 1
            C1FlexGrid1(0, c) = captions(c)
        Next
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
                db.ObjectTrackingEnabled = False
                ' The query runs during the For Each, so the loop has to stay inside the Using
                ' block while the context is open.
                Dim employees = From emp In db.PR_EmployeeInfo
                                Order By emp.DateOfTermination.HasValue, emp.LName, emp.FName
                                Select emp.EmpID, emp.LName, emp.FName, emp.EmpType, emp.StateCode, emp.DateHired
                For Each emp In employees
                    ' The count is read before Rows.Add, so it indexes the new row; with only the
                    ' header row, r is 1.
                    Dim r As Integer = C1FlexGrid1.Rows.Count
                    C1FlexGrid1.Rows.Add()
                    C1FlexGrid1(r, 0) = emp.EmpID
                    C1FlexGrid1(r, 1) = emp.LName & ", " & emp.FName
                    ' A missing EmpType becomes 0, and a value not defined in PR_EmployeeType
                    ' leaves the cell empty.
                    C1FlexGrid1(r, 2) = [Enum].GetName(GetType(PR_EmployeeType), emp.EmpType.GetValueOrDefault)
                    C1FlexGrid1(r, 3) = emp.StateCode
                    C1FlexGrid1(r, 4) = If(emp.DateHired.HasValue, emp.DateHired.Value.ToShortDateString, "")
                Next
            End Using
        Catch ex As Exception
            ' Rows already added stay, and the columns are still auto-sized.
            AMEMessageBoxShow(2)
        End Try
        C1FlexGrid1.AutoSizeCols()
    End Sub

    Private Sub ActPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActPrint.Click
        Dim frm As New PR_ReportC1PrintDocument
        frm.Text = Me.Text
        frm.fgTemp1 = C1FlexGrid1
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
End Class
