''' <summary>
''' Collects a from date, a to date, a choice from the list filled by GetCustomerStatesList and a
''' check box, then opens PR_ReportC1PrintDocument as a dialog. On OK the entries are validated, and
''' the report is chosen and configured only through the globals g_ReportIndex and
''' g_strReportParameters. The date boxes handle Enter themselves, and each date box runs
''' NewValidationPayrollDate when it loses focus.
''' </summary>
Friend Class PR_NewEmployeeReport

    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub ActOk_Click(sender As Object, e As EventArgs) Handles ActOk.Click

        If ValidateEntries() Then
            Try

                ' Both globals are assigned before ShowDialog, so they hold this form's values
                ' while the dialog runs; the Using block disposes the print form when it closes.
                Using frm As New PR_ReportC1PrintDocument
                g_ReportIndex = 10

                ' Four fields in fixed order: from date, to date, list text, then the check box as
                ' "True" or "False".
                g_strReportParameters = c1DateEdit1.Text & "|" & C1DateEdit2.Text & "|" & ComboBox1.Text & "|" & CheckBox1.Checked

                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                End If
                End Using
            Catch ex As Exception
                MsgBox("unable to process report: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            End Try
        End If


    End Sub

    Private Sub c1DateEdit1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        ' Character 13 is Enter: a parsable date moves focus on by a simulated Tab, and anything
        ' else is wiped.
        If Asc(e.KeyChar) = 13 Then
            If IsDate(c1DateEdit1.Text) Then
                SendKeys.Send("{Tab}")
            Else
                c1DateEdit1.Clear()
            End If
        End If
    End Sub

    Private Sub C1DateEdit2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If Asc(e.KeyChar) = 13 Then
            If IsDate(C1DateEdit2.Text) Then
                ' A to date earlier than the from date is replaced by the from date, so a from of
                ' the 10th and a to of the 5th becomes the 10th to the 10th; this happens only on
                ' Enter.
                If IsDate(c1DateEdit1.Text) AndAlso CDate(c1DateEdit1.Text) > CDate(C1DateEdit2.Text) Then
                    C1DateEdit2.Text = c1DateEdit1.Text
                    SendKeys.Send("{Tab}")
                Else
                    SendKeys.Send("{Tab}")
                End If
            Else
                C1DateEdit2.Clear()
            End If
        End If
    End Sub

    Private Sub PR_NewEmployeeReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = CType(g_ProgramVisualStyle, Global.C1.Win.C1Ribbon.VisualStyle)

        GetCustomerStatesList(ComboBox1)
        ' Index 0 needs at least one item in the list, or setting it raises an exception.
        ComboBox1.SelectedIndex = 0

        c1DateEdit1.Value = Date.Today
    End Sub

    ''' <summary>
    ''' The checks run in order and the first failure shows its message and returns False; the order
    ''' of the two dates is not checked here.
    ''' </summary>
    Private Function ValidateEntries() As Boolean


        If Not IsDate(c1DateEdit1.Text) Then
            AMEMessageBoxShow(7, "Invalid From Date")
            Return False
        End If

        If Not IsDate(C1DateEdit2.Text) Then
            AMEMessageBoxShow(8, "Invalid To Date")
            Return False
        End If


        If Not CheckExpiryDate(c1DateEdit1.Text) Then
            AMEMessageBoxShow(20, "Date is invalid")
            Return False
        End If
        If Not CheckExpiryDate(C1DateEdit2.Text) Then
            AMEMessageBoxShow(20, "Date is invalid")
            Return False
        End If


        Return True

    End Function

    Private Sub c1DateEdit1_Leave(sender As Object, e As EventArgs) Handles c1DateEdit1.Leave

        If NewValidationPayrollDate(c1DateEdit1) Then

        End If

    End Sub

    Private Sub C1DateEdit2_Leave(sender As Object, e As EventArgs) Handles C1DateEdit2.Leave
        If NewValidationPayrollDate(c1DateEdit1, C1DateEdit2, False) Then

        End If

    End Sub
End Class
