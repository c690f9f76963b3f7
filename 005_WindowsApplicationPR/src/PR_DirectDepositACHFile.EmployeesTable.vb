' Loads unpaid direct-deposit check rows into a grid for a chosen check date, and closes the form
' on cancel. Pressing Enter with a valid date in the first date box queries the check register,
' binds the results to the grid, and copies that date into the other two date boxes.
Imports System
Imports Microsoft.VisualBasic
Imports System.Linq
Imports C1.Win.C1Ribbon
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Report
Imports System.Data


Partial Class PR_DirectDepositACHFile
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub c1DateEdit1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        ' Only the Enter key acts here. Other keys fall through to normal typing.
        If Asc(e.KeyChar) = Keys.Enter Then
            If IsDate(c1DateEdit1.Text) Then
                FillInEmployeesTable()
                SendKeys.Send(mEnum.KeyInput.KEYENTER)
                C1DateEdit2.Value = c1DateEdit1.Value
                C1DateEdit3.Value = c1DateEdit1.Value
            Else
                ' Invalid text is cleared, not reported. The grid keeps its previous rows.
                c1DateEdit1.Clear()
            End If

        End If
    End Sub

    Private Sub FillInEmployeesTable()
        Try
            Dim MyDatabaseContext As New MyDatabaseContext(g_strConnectionString)

            ' Tracking is off because the rows are only read for display.
            MyDatabaseContext.ObjectTrackingEnabled = False

            ' Select is the string "True", not a Boolean. Names read "LName, FName MInitial".
            ' (IsNot Nothing: a comparison with Nothing is sent as "<> NULL", true for no row.)
            Dim Employees = From p In MyDatabaseContext.Main_CheckRegister Where p.IdEmployee IsNot Nothing AndAlso p.CheckDate = CDate(c1DateEdit1.Text) AndAlso p.PrDirectDeposit = False Order By p.CheckDate Descending Select New With {.IdEmployee = p.IdEmployee, .Select = "True", .CheckNumber = p.CheckNumber, .EmpID = p.PR_EmployeeInfo.EmpID, .EmployeeName = String.Concat({p.PR_EmployeeInfo.LName, ", ", p.PR_EmployeeInfo.FName, " ", p.PR_EmployeeInfo.MInitial}), .CheckTotalAmount = p.CheckTotalAmount}

            C1FlexGrid1.DataSource = Employees
            ' Grid column indexes follow the property order of the Select above, starting at 1.
            ' Reordering those properties moves the hidden column and the captions.
            C1FlexGrid1.Cols(1).Visible = False
            C1FlexGrid1.Cols(2).Caption = "Select"
            C1FlexGrid1.Cols(3).Caption = "Check Number"
            C1FlexGrid1.Cols(4).Caption = "Employee ID"
            C1FlexGrid1.Cols(5).Caption = "Employee Name"
            C1FlexGrid1.Cols(6).Caption = "Check Total Amount"
            C1FlexGrid1.AutoSizeCol(5)
            C1FlexGrid1.AllowResizing = AllowResizingEnum.Both
            C1FlexGrid1.SelectionMode = SelectionModeEnum.ListBox
            C1FlexGrid1.DrawMode = DrawModeEnum.OwnerDraw
        Catch ex As Exception
            ' Connection or query errors are only shown as a message.
            AMEMessageBoxShow(0, ex.Message)
        End Try
    End Sub


End Class
