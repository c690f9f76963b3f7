' Collects a date range and a state, fills C1FlexGrid1 with overtime compensation rows, and prints
' that grid through a report dialog. Leaving either date box or changing the state reruns the
' retrieval. OK checks both dates again, hands the grid to PR_ReportC1PrintDocument and sets the
' shared g_ReportIndex and g_strReportParameters before showing it. The grid is filled by those
' events, not by OK.
Imports System
Imports System.io
Class PR_OvertimeCompensation

    Private Sub PR_OvertimeCompensation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Call GetCustomerStatesList(cmbState)
        ' Setting the index raises cmbState_SelectedIndexChanged, which retrieves nothing unless
        ' both date boxes already hold valid dates.
        cmbState.SelectedIndex = g_intDefaultIndexState_Setup
        c1DateEdit1.Value = Date.Today
    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click

        If ValidateEntries() Then
            Try
                Dim g_strMessageText As String = String.Empty
                Dim strComboX As String = String.Empty

                Dim objReportPrintDocument As New PR_ReportC1PrintDocument
                ' The report prints whatever rows the grid holds now; OK does not refresh them
                ' first.
                objReportPrintDocument.fgTemp1 = C1FlexGrid1

                '[New Location Restriction 09/12/2015
                g_ReportIndex = 106
                ' Builds "start - end; Location = state" from the two date texts and the selected
                ' state.
                g_strMessageText = c1DateEdit1.Text & " - " & C1DateEdit2.Text & "; Location = "
                g_strMessageText = g_strMessageText & cmbState.SelectedItem
                ' These globals are set before ShowDialog so the report can read its index and
                ' parameter text while it opens.
                g_strReportParameters = g_strMessageText
                If objReportPrintDocument.ShowDialog() = Windows.Forms.DialogResult.OK Then
                End If
                objReportPrintDocument.Dispose()
            Catch ex As Exception
                MsgBox("Overtime Compensation Information - Error summary: " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            End Try
        End If

    End Sub

    Private Sub c1DateEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        ' Enter sends Tab, so focus leaves the box and its Leave handler runs the retrieval;
        ' invalid text is cleared instead.
        If Asc(e.KeyChar) = Keys.Enter Then
            If IsDate(c1DateEdit1.Text) Then
                SendKeys.Send("{TAB}")
            Else
                c1DateEdit1.Clear()
            End If
        End If
    End Sub

    Private Sub c1DateEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            If IsDate(C1DateEdit2.Text) Then
                SendKeys.Send("{TAB}")
            Else
                C1DateEdit2.Clear()
            End If
        End If
    End Sub

    Private Sub RetrieveOvertemiInfomation()
        ' The grid is repopulated only when both texts parse as dates; otherwise its current rows
        ' stay.
        If IsDate(c1DateEdit1.Text) And IsDate(C1DateEdit2.Text) Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Dim strTemp As String = cmbState.SelectedItem
            Call GetOvertimeCompensation(C1FlexGrid1, c1DateEdit1.Text, C1DateEdit2.Text, strTemp)
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order, so only the first failure's message shows. Each failure passes a number
    ''' to AMEMessageBoxShow: 7 for the start date, 8 for the end date and 20 for a bad format.
    ''' </summary>
    Private Function ValidateEntries() As Boolean
        ''Return False If entry(ieS) are incorrect.
        If Not IsDate(c1DateEdit1.Text) Then
            AMEMessageBoxShow(7, "Dated Field is required.")
            Return False
        End If
        If Not IsDate(C1DateEdit2.Text) Then
            AMEMessageBoxShow(8, "Dated Field is required.")
            Return False
        End If
        If Not CheckExpiryDate(c1DateEdit1.Text) Then
            AMEMessageBoxShow(20, "Not a correct date format.")
            Return False
        End If
        If Not CheckExpiryDate(C1DateEdit2.Text) Then
            AMEMessageBoxShow(20, "Not a correct date format.")
            Return False
        End If

        Return True
    End Function

    Private Sub c1DateEdit1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1DateEdit1.Leave
        If NewValidationPayrollDate(c1DateEdit1) Then
            RetrieveOvertemiInfomation()
        End If
    End Sub

    Private Sub C1DateEdit2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1DateEdit2.Leave
        ' Both boxes are passed here. On failure only the end date is cleared, while the start
        ' box's Leave handler clears nothing.
        If NewValidationPayrollDate(c1DateEdit1, C1DateEdit2, False) Then
            RetrieveOvertemiInfomation()
        Else
            C1DateEdit2.Clear()
        End If
    End Sub

    Private Sub cmbState_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbState.SelectedIndexChanged
        If IsDate(c1DateEdit1.Text) And IsDate(C1DateEdit2.Text) Then
            RetrieveOvertemiInfomation()
        End If
    End Sub
End Class
