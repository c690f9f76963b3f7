' Runs the payroll date check each time focus leaves one of the three date editors.
Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.VisualBasic.FileIO

Imports C1.C1Pdf

Partial Class PR_DirectDepositACHFile
    Private Sub c1DateEdit1_Leave(sender As Object, e As EventArgs) Handles c1DateEdit1.Leave
        If NewValidationPayrollDate(c1DateEdit1) Then

        End If

    End Sub

    Private Sub C1DateEdit2_Leave(sender As Object, e As EventArgs) Handles C1DateEdit2.Leave
        ' The second editor's check is also passed the first editor, so c1DateEdit1 takes part in
        ' validating this date.
        If NewValidationPayrollDate(c1DateEdit1, C1DateEdit2, False) Then

        End If

    End Sub
    Private Sub c1DateEdit3_Leave(sender As Object, e As EventArgs) Handles C1DateEdit3.Leave
        If NewValidationPayrollDate(C1DateEdit3) Then

        End If

    End Sub
End Class
