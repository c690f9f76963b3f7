' Handles keyboard, grid and combo events on the form. Enter moves focus forward, and the grid
' allows editing in only one column. A double-click stores the row's IDs in globals and opens a
' dialog chosen by year, refreshing the entries when it returns OK.
Imports System.Data.Linq.SqlClient
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports C1.C1Pdf
Imports C1.Win.C1Ribbon
Imports C1.Win.C1Command
Imports AxAcroPDFLib

Partial Friend Class PR_1099_Print
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub cmb1099Form_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        ' Enter is ignored while the list is dropped down, so it can still pick an item there.
        If (Not (cmb1099Form.DroppedDown)) Then
            If (e.KeyCode = Keys.Enter) Then
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            End If
        End If
    End Sub
    Private Sub Print_1099_KeyDown(sender As Object, e As KeyEventArgs)
        If (e.KeyCode = Keys.Enter) Then
            SendKeys.Send(ChrW(Keys.Tab))
        End If
    End Sub

    Private Sub C1FlexGrid1_BeforeEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid1.BeforeEdit
        Select Case e.Col
            ' Column 2 is the only editable column; every other column cancels the edit.
            Case 2
            Case Else : e.Cancel = True
        End Select
    End Sub

    Private Sub C1FlexGrid1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles C1FlexGrid1.MouseDoubleClick


        Try
            ' Column 1 and column 7 display text are stored in globals before either dialog is
            ' shown.
            g_1099MiscID = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 1).ToString()
            g_strEmployeeID = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 7).ToString()

            ' Check if year is greater than 2025
            If g_Year > 2025 Then
                ' For example, g_Year 2026 opens PR_1099_NEC_26, while 2025 opens PR_1099_NEC_21.
                Dim dlg As New PR_1099_NEC_26()
                If dlg.ShowDialog() = DialogResult.OK Then RetrieveEntriesInfomation()
            Else
                ' Use the earlier form for all other years
                Dim dlg As New PR_1099_NEC_21()
                If dlg.ShowDialog() = DialogResult.OK Then RetrieveEntriesInfomation()
            End If

        Catch ex As Exception
            ' Any failure, including a missing cell value, is reported in a message box and not
            ' rethrown.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub
    Private Sub cmb1099Form_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmb1099Form.SelectedIndexChanged
        ' Each selection change reloads the entries.
        RetrieveEntriesInfomation()
    End Sub
End Class
