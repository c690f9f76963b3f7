''' <summary>
''' A form that takes a date range, a state, an optional department and two check boxes, fills
''' C1FlexGrid1 with worker compensation rows for those choices, and opens a report preview over
''' that grid. Confirming the ending date with Enter, or changing the state, the department or
''' CheckBox1, reloads the grid through RetrieveWCInfomation once both dates parse. The OK button
''' first runs ValidateEntries. It then sets the shared g_ReportIndex and g_strReportParameters
''' values and passes the grid to PR_ReportC1PrintDocument before showing that dialog.
''' </summary>
Class PR_WorkerCompensation


#Region "Member, Interface, Property and Others.........."

#End Region

#Region "Form Event........"


    Private Sub PR_WorkerCompensation_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        VisualStyle = g_ProgramVisualStyle
        GetDepartmentList(ComboBox1)
        GetCustomerStatesList(cmbState)

        ' Setting the index raises cmbState_SelectedIndexChanged, which reloads the grid only if
        ' both date boxes already hold parseable dates.
        cmbState.SelectedIndex = g_intDefaultIndexState_Setup

        c1DateEdit1.Value = Date.Today

    End Sub

    Private Sub ActCancel_Click(sender As System.Object, e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub ActOk_Click(sender As System.Object, e As System.EventArgs) Handles ActOk.Click
        Dim blnReturn As Boolean
        Dim ReportC1PrintDocument1 As PR_ReportC1PrintDocument
        Dim strParameters, strDepartment As String
        Dim eofException As Exception

        blnReturn = ValidateEntries()
        If blnReturn = True Then

            Try

                strParameters = String.Empty
                strDepartment = String.Empty

                ReportC1PrintDocument1 = New PR_ReportC1PrintDocument
                ' The report gets this form's grid as it stands, so it shows whatever
                ' RetrieveWCInfomation last loaded; the grid is not reloaded here.
                ReportC1PrintDocument1.fgTemp1 = C1FlexGrid1

                g_ReportIndex = 9

                ' The string has the form begin|end|state|department|check state. With no
                ' department and CheckBox2 checked, it ends in "||1". CheckBox2 feeds only the
                ' report, while CheckBox1 drives the grid query.
                strParameters = c1DateEdit1.Text & "|" & C1DateEdit2.Text & "|"
                strParameters = strParameters & cmbState.SelectedItem & "|"

                ' Index 0 stands for no department filter, so an empty department field is sent.
                If ComboBox1.SelectedIndex > 0 Then
                    strDepartment = ComboBox1.Text
                Else
                    strDepartment = ""
                End If

                strParameters = strParameters & strDepartment & "|" & CheckBox2.CheckState

                g_strReportParameters = strParameters

                blnReturn = (ReportC1PrintDocument1.ShowDialog() = Windows.Forms.DialogResult.OK)
                ' The preview is disposed as soon as its dialog closes, whatever result it
                ' returned.
                ReportC1PrintDocument1.Dispose()
                If blnReturn = True Then


                End If

            Catch eofException
                ' Any failure while building or showing the preview is reported here and the form
                ' stays open.
                MsgBox("Preview Report Exception Error: " & eofException.Message, MsgBoxStyle.Exclamation, g_MSGText)
            End Try


        End If
    End Sub


    Private Sub c1DateEdit1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        ' Character 13 is Enter. A valid date moves focus on with a simulated Tab, and any other
        ' text is cleared.
        If Asc(e.KeyChar) = 13 Then
            If IsDate(c1DateEdit1.Text) Then
                SendKeys.Send("{TAB}")
            Else
                c1DateEdit1.Clear()
            End If
        End If
    End Sub

    Private Sub C1DateEdit2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If Asc(e.KeyChar) = 13 Then
            If IsDate(C1DateEdit2.Text) Then
                ' If the ending date is before the beginning date, it is reset to the beginning
                ' date and focus stays in the box. The grid reloads in both cases.
                If IsDate(c1DateEdit1.Text) AndAlso CDate(c1DateEdit1.Text) > CDate(C1DateEdit2.Text) Then
                    C1DateEdit2.Text = c1DateEdit1.Text
                    SendKeys.Send("{END}")
                Else
                    SendKeys.Send("{TAB}")
                End If
                RetrieveWCInfomation()
            Else
                C1DateEdit2.Clear()
            End If
        End If

    End Sub

    Private Sub RetrieveWCInfomation()
        Dim strCustomerState As String
        If IsDate(c1DateEdit1.Text) And IsDate(C1DateEdit2.Text) Then
            Cursor.Current = Cursors.WaitCursor

            strCustomerState = cmbState.SelectedItem
            ' Any index other than 0, including -1 when nothing is selected, queries by the
            ' department's SelectedValue.
            If ComboBox1.SelectedIndex <> 0 Then
                GetDepartmentWorkerCompensationInfo(C1FlexGrid1, c1DateEdit1.Text, C1DateEdit2.Text, strCustomerState, CheckBox1.CheckState, ComboBox1.SelectedValue)


            Else
                GetWorkerCompensationInfo(C1FlexGrid1, c1DateEdit1.Text, C1DateEdit2.Text, strCustomerState, CheckBox1.CheckState)

            End If
        End If
    End Sub


    ''' <summary>
    ''' The checks run in order and stop at the first failure, so one click shows at most one
    ''' message. CheckExpiryDate runs only after both dates parse.
    ''' </summary>
    Private Function ValidateEntries() As Boolean

        If Not IsDate(c1DateEdit1.Text) Then
            AMEMessageBoxShow(7, "Invalid date value")
            Return False
        End If


        If Not IsDate(C1DateEdit2.Text) Then
            AMEMessageBoxShow(8, "Invalid date value")
            Return False
        End If


        If CheckExpiryDate(c1DateEdit1.Text) = False Then
            AMEMessageBoxShow(20, "Invalid beginning date value")
            Return False
        End If

        If CheckExpiryDate(C1DateEdit2.Text) = False Then
            AMEMessageBoxShow(20, "Invalid ending date value")
            Return False
        End If


        Return True
    End Function

    Private Sub c1DateEdit1_Leave(sender As Object, e As System.EventArgs) Handles c1DateEdit1.Leave
        ' Both branches end the handler, so only what NewValidationPayrollDate does itself has any
        ' effect.
        If NewValidationPayrollDate(c1DateEdit1) Then
        Else
            Return
        End If
    End Sub

    Private Sub C1DateEdit2_Leave(sender As Object, e As System.EventArgs) Handles C1DateEdit2.Leave
        ' Both date boxes and True are passed so the ending date is validated along with the
        ' beginning date.
        If NewValidationPayrollDate(c1DateEdit1, C1DateEdit2, True) Then
        Else
            Return
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If IsDate(c1DateEdit1.Text) And IsDate(C1DateEdit2.Text) Then
            RetrieveWCInfomation()
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If IsDate(c1DateEdit1.Text) And IsDate(C1DateEdit2.Text) Then
            RetrieveWCInfomation()
        End If
    End Sub

    Private Sub cmbState_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbState.SelectedIndexChanged
        If IsDate(c1DateEdit1.Text) And IsDate(C1DateEdit2.Text) Then
            RetrieveWCInfomation()
        End If
    End Sub
#End Region

End Class
