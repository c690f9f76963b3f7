' Collects a date range, an optional employee and two checkbox flags, then opens a report print
' dialog driven by shared globals. On load, both name columns of the grid get data maps built from
' queries of active employees, one ordered last name first and one first name first. Editing
' either column copies the value into the other, so both show the same employee. Keypress and
' Leave handlers check the dates as they are entered, and OK runs a final date check before
' building the parameter string.
Imports C1.Win.C1Input
Imports C1.Win.C1FlexGrid
Friend Class PR_401KReport
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub


    Private Sub PR_401KReport_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        VisualStyle = g_ProgramVisualStyle

        ' The same query text is passed to GetEmployeeList and then reused for the column 1 data
        ' map, so the two stay in step; column 2 follows the same pattern with first name first.
        Dim sSQLSource As String = "Select Employee_ID, Last_Name + ', ' + First_Name  from tPR_Employee_Profile WHERE Active = -1 order by Last_Name, First_Name"
        GetEmployeeList(sSQLSource, True)

        Dim dictLName As MultiColumnDictionary
        dictLName = New MultiColumnDictionary(sSQLSource, 0, False)
        Me.C1FlexGrid6.Cols(1).DataMap = dictLName

        sSQLSource = "Select Employee_ID, First_Name + ', ' + Last_Name  from tPR_Employee_Profile WHERE Active = -1 order by First_Name, Last_Name"
        GetEmployeeList(sSQLSource, False)
        Dim dictFName As MultiColumnDictionary
        dictFName = New MultiColumnDictionary(sSQLSource, 1, False)
        Me.C1FlexGrid6.Cols(2).DataMap = dictFName

        Me.c1DateEdit1.Value = Date.Today
    End Sub


    Private Sub ActOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActOk.Click
        If ValidateEntries() = True Then
            Dim strParameters As String
            Dim splitString As String()

            Try
                strParameters = String.Empty
                Using PrintForm As New PR_ReportC1PrintDocument
                ' The report index and g_strReportParameters are both assigned before ShowDialog,
                ' so the print form is shown only after these shared values are set.
                g_ReportIndex = 71

                ' The parameter string has five tab-separated fields in fixed order: start date
                ' text, end date text, employee value (or empty), first checkbox state, second
                ' checkbox state.
                strParameters = Me.c1DateEdit1.Text & Chr(9) & Me.C1DateEdit2.Text & Chr(9)

                ' The displayed text is tested, but the raw cell value is what gets split, and
                ' only the part before the first tab is kept.
                If Me.C1FlexGrid6.GetDataDisplay(0, 1).Length <> 0 Then
                    splitString = C1FlexGrid6.Item(0, 1).ToString().Split(Chr(9))
                    strParameters = strParameters & splitString(0) & Chr(9)
                Else
                    strParameters = strParameters & Chr(9)
                End If
                ' Each CheckState is written as its integer value: Unchecked gives 0, Checked 1
                ' and Indeterminate 2.
                strParameters = strParameters & CInt(CheckBox1.CheckState) & Chr(9) & CInt(CheckBox2.CheckState)


                g_strReportParameters = strParameters
                ' Both dialog results end the method, and leaving the Using block disposes the
                ' print form either way.
                If PrintForm.ShowDialog() = DialogResult.OK Then

                Else
                    Return
                End If
                End Using

            Catch ex As Exception
                MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Each Value is assigned to a Date; if that conversion throws, the catch shows a message and
    ''' validation stops at the first bad date.
    ''' </summary>
    Private Function ValidateEntries() As Boolean
        'Return False if not a valid date
        Try
            Dim dtBegDate As Date
            dtBegDate = Me.c1DateEdit1.Value
        Catch
            MessageBox.Show("Is not a valid starting date ")
            Return False
        End Try
        Try
            Dim dtEndDate As Date
            dtEndDate = Me.C1DateEdit2.Value
        Catch
            MessageBox.Show("Is not a valid ending date ")
            Return False
        End Try

        Return True
    End Function

    Private Sub C1FlexGrid6_CellChanged(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid6.CellChanged
        ' Whichever of the two name columns changed is copied to the other one.
        If e.Col = 1 Then
            Me.C1FlexGrid6(0, 2) = C1FlexGrid6(0, 1)
        Else
            Me.C1FlexGrid6(0, 1) = Me.C1FlexGrid6(0, 2)
        End If

    End Sub

    Private Sub c1DateEdit1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        ' Enter is character code 13, which is the same value as Keys.Enter.
        If Asc(e.KeyChar) = Keys.Enter Then
            If IsDate(Me.c1DateEdit1.Text) Then
                SendKeys.Send("{TAB}")
            Else
                Me.c1DateEdit1.Clear()
            End If
        End If

    End Sub

    Private Sub C1DateEdit2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            If IsDate(Me.C1DateEdit2.Text) Then
                ' When the start date is invalid or later than the end, the end date is reset to
                ' the start date text and a Backspace keystroke is queued instead of a Tab.
                If Not IsDate(Me.c1DateEdit1.Text) OrElse CDate(Me.c1DateEdit1.Text) > CDate(Me.C1DateEdit2.Text) Then
                    Me.C1DateEdit2.Text = Me.c1DateEdit1.Text
                    SendKeys.Send("{BACKSPACE}")
                Else
                    SendKeys.Send("{TAB}")
                End If
            Else
                Me.C1DateEdit2.Clear()
            End If
        End If

    End Sub

    Private Sub c1DateEdit1_Leave(sender As Object, e As EventArgs) Handles c1DateEdit1.Leave
        ' The Boolean result is not used, so only the call's own side effects matter here.
        If NewValidationPayrollDate(Me.c1DateEdit1) Then

        End If
    End Sub

    Private Sub C1DateEdit2_Leave(sender As Object, e As EventArgs) Handles C1DateEdit2.Leave
        ' Both date editors are passed, together with True, so the end date is checked against the
        ' start date.
        If NewValidationPayrollDate(Me.c1DateEdit1, Me.C1DateEdit2, True) Then

        End If
    End Sub
End Class
