' Collects a date range, an employee, a state, a sort order and one more list choice, then packs
' them into a pipe-delimited string for a report form. Load fills the employee grid's two column
' maps and the combo lists. The two employee grid cells are kept in step with each other. Pressing
' Enter in a date box moves on to the next field, or clears the box if the text is not a date. OK
' validates both dates and stores the report index and parameter string in globals before opening
' the report dialog.
Option Explicit On
Imports C1.Win.C1FlexGrid

Friend Class PR_TipsCreditReport

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' CDate throws on a value it cannot convert. Each failure shows its message and returns False,
    ''' so ActOk_Click builds no parameters.
    ''' </summary>
    Private Function ValidateEntries() As Boolean
        Try
            Dim d As Date = CDate(Me.c1DateEdit1.Value)
        Catch ex As Exception
            MessageBox.Show("Invalid Due Date From. Please enter valid date.")
            Return False
        End Try

        Try
            Dim d As Date = CDate(Me.C1DateEdit2.Value)
        Catch ex As Exception
            MessageBox.Show("Invalid Due Date To. Please enter valid date.")
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Row 0 shows one employee through two maps, column 1 and column 2. Whichever cell was edited
    ''' is copied into the other, so both always hold the same value.
    ''' </summary>
    Private Sub C1FlexGrid6_CellChanged(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid6.CellChanged
        If e.Col = 1 Then
            C1FlexGrid6(0, 2) = C1FlexGrid6(0, 1)
        Else
            C1FlexGrid6(0, 1) = C1FlexGrid6(0, 2)
        End If
    End Sub

    Private Sub c1DateEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        ' Character code 13 is Enter.
        If Asc(e.KeyChar) = 13 Then
            If IsDate(c1DateEdit1.Text) Then
                SendKeys.Send("{TAB}")
            Else
                c1DateEdit1.Clear()
            End If
        End If
    End Sub

    Private Sub C1DateEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If Asc(e.KeyChar) = 13 Then
            If IsDate(C1DateEdit2.Text) Then
                ' If From is later than To, To is set to From. For example, From 03/10 and To
                ' 03/01 makes To 03/10.
                If IsDate(c1DateEdit1.Text) AndAlso CDate(c1DateEdit1.Text) > CDate(C1DateEdit2.Text) Then
                    C1DateEdit2.Text = c1DateEdit1.Text
                    SendKeys.Send("{TAB}")
                Else
                    SendKeys.Send("{TAB}")
                End If
            Else
                C1DateEdit2.Clear()
            End If
        End If
    End Sub


    Private Sub PR_TipsCreditReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle
        Dim objdataMap As MultiColumnDictionary
        Dim strCriteria As String

        strCriteria = ""
        ' The string passed to GetEmployeeList is then the map source. The True list feeds column
        ' 1's map on column 0, and the False list feeds column 2's map on column 1.
        GetEmployeeList(strCriteria, True)
        objdataMap = New MultiColumnDictionary(strCriteria, 0, False)
        C1FlexGrid6.Cols(1).DataMap = objdataMap

        strCriteria = ""
        GetEmployeeList(strCriteria, False)
        objdataMap = New MultiColumnDictionary(strCriteria, 1, False)
        C1FlexGrid6.Cols(2).DataMap = objdataMap

        GetListSortOrder(cmbSortOrder)
        cmbSortOrder.SelectedIndex = 1

        GetCustomerStatesList(cmbState)
        cmbState.SelectedIndex = g_intDefaultIndexState_Setup
        ' Only From defaults to today; To is left for the user.
        c1DateEdit1.Value = Today()
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click
        If ValidateEntries() = True Then
            Try
                Dim strSelection As String = String.Empty
                Dim strPrintLine() As String
                Dim frmReport As New PR_ReportC1PrintDocument

                g_ReportIndex = 74
                ' Final layout is From|To|Employee|State|SortIndex|ComboBox1Index|. Every slot
                ' ends with a pipe even when empty, so positions stay fixed.
                strSelection = c1DateEdit1.Text & "|" & C1DateEdit2.Text & "|"

                If C1FlexGrid6.GetDataDisplay(0, 1).Length <> 0 Then
                    ' Only the first tab-separated field of the grid value is sent.
                    strPrintLine = C1FlexGrid6(0, 1).ToString.Split(vbTab)
                    strSelection &= (strPrintLine(0)) & "|"
                Else
                    strSelection = strSelection & "" & "|"
                End If

                If cmbState.SelectedIndex < 0 Then
                    strSelection = strSelection & "" & "|"
                Else
                    strSelection = strSelection & cmbState.SelectedItem & "|"
                End If

                If cmbSortOrder.SelectedIndex < 0 Then
                    strSelection = strSelection & "" & "|"
                Else
                    ' The sort order is sent as its list index, not its text.
                    strSelection = strSelection & (cmbSortOrder.SelectedIndex) & "|"
                End If

                If ComboBox1.SelectedIndex < 0 Then
                    strSelection = strSelection & "" & "|"
                Else
                    strSelection = strSelection & (ComboBox1.SelectedIndex) & "|"
                End If

                ' Both globals are set before ShowDialog, so they are in place when the report
                ' form opens.
                g_strReportParameters = strSelection
                If (frmReport.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                End If
                ' The form is disposed once the dialog closes, whatever its result.
                frmReport.Dispose()
            Catch ex As Exception
                MsgBox("Error during Credit Report." & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            End Try
        End If
    End Sub

    Private Sub c1DateEdit1_Leave(sender As System.Object, e As System.EventArgs) Handles c1DateEdit1.Leave
        ' The return value is ignored; only the call's own effects matter.
        If NewValidationPayrollDate(c1DateEdit1) = True Then
        End If
    End Sub

    Private Sub C1DateEdit2_Leave(sender As System.Object, e As System.EventArgs) Handles C1DateEdit2.Leave
        ' Both date boxes and True are passed, unlike the From box's single-argument call.
        If NewValidationPayrollDate(c1DateEdit1, C1DateEdit2, True) = True Then
        End If
    End Sub

End Class
