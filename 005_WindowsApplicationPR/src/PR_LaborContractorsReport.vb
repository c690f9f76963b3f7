' Collects a date range, an optional subcontractor chosen in the first row of a grid, a sort order
' and a state, and opens the report for them. The Load handler fills the combo boxes and gives the
' grid's two columns their lookup lists. When OK is clicked, ValidateEntries checks the dates
' before anything else runs. The choices are then packed into one comma-separated string in
' g_strReportParameters, and g_ReportIndex is set to 85, just before the report dialog is shown.
' The date editors' key and leave handlers check or adjust each date as it is entered.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid


Friend Class PR_LaborContractorsReport
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub ActCancel_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub PR_LaborContractorsReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VisualStyle = g_ProgramVisualStyle

        '---------------------------------------------------------------------
        '-------------------------Construct the ComboBoxes--------------------
        '---------------------------------------------------------------------
        Dim EmpMultiColumnDictionary As MultiColumnDictionary
        Dim ContractorMultiColumnDictionary As MultiColumnDictionary
        Dim ListSource As String

        Call GetCustomerStatesList(cmbState)
        ' The starting state comes from a global default index, so it must be a valid position in
        ' the list GetCustomerStatesList just filled.
        cmbState.SelectedIndex = g_intDefaultIndexState_Setup

        '--------------------------------------------------------------------
        '-------------------------Construct the grid's Employee list-----
        ListSource = "1~0~01~02"
        Call GetEmployeeList(ListSource, True)
        ' ListSource is reused after GetEmployeeList, so that call's output is what the dictionary
        ' is built from; the key column here is 0, while the contractor map below uses 1.
        EmpMultiColumnDictionary = New MultiColumnDictionary(ListSource, 0, False)
        C1FlexGrid6.Cols(1).DataMap = EmpMultiColumnDictionary

        '--------------------------------------------------------------------
        '-------------------------Construct the grid's Subcontractor list-----
        ListSource = "1~1~01~02"
        Call GetEmployeeList(ListSource, False)
        ContractorMultiColumnDictionary = New MultiColumnDictionary(ListSource, 1, False)
        C1FlexGrid6.Cols(2).DataMap = ContractorMultiColumnDictionary

        '---------------------------Construct Sort order Combo box--------------------
        Call GetListSortOrder(cmbSortOrder)
        ' Only the index of the chosen sort order is sent to the report, never its text, so the
        ' list's order matters.
        cmbSortOrder.SelectedIndex = 0

        '---------------------------------------------------------------------
        '-------------------------Fill TextBoxes With Initial Values----------
        '---------------------------------------------------------------------
        c1DateEdit1.Value = Date.Today

    End Sub

    Private Sub ActOk_Click(sender As Object, e As EventArgs) Handles ActOk.Click
        If ValidateEntries() = True Then
            Try
                Dim rpt As New PR_ReportC1PrintDocument
                Dim StrEmpName() As String
                Dim StrParameter1 As String = String.Empty

                g_ReportIndex = 85
                ' The parameter string is built as five comma-separated fields: start date, end
                ' date, subcontractor, sort index, state, for example "d1,d2,,0,State" when no
                ' subcontractor is chosen.
                StrParameter1 = Me.c1DateEdit1.Text & "," & Me.C1DateEdit2.Text & ","

                ' Either column picks the subcontractor (by number or by name); the name column wins.
                Dim intCol As Integer = If(C1FlexGrid6.GetDataDisplay(0, 2).Length <> 0, 2, 1)
                If C1FlexGrid6.GetDataDisplay(0, intCol).Length <> 0 Then
                    ' The cell value is split on tab characters, and only the first part is kept
                    ' as the subcontractor field.
                    StrEmpName = C1FlexGrid6(0, intCol).ToString.Split(CChar(vbTab))
                    StrParameter1 = StrParameter1 & StrEmpName(0) & ","
                Else
                    ' An empty field still gets its comma, so the sort index and state stay in the
                    ' fourth and fifth positions.
                    StrParameter1 = StrParameter1 & ","
                End If

                StrParameter1 = StrParameter1 & CStr(cmbSortOrder.SelectedIndex) & ","

                ' The state is added last with no trailing comma; Option Strict Off lets the
                ' selected item join the string without an explicit conversion.
                StrParameter1 = StrParameter1 & cmbState.SelectedItem

                g_strReportParameters = StrParameter1

                ' The dialog's result is not used; the document is disposed after either result.
                If rpt.ShowDialog() = DialogResult.OK Then

                End If

                rpt.Dispose()

            Catch ex As Exception
                MsgBox("Error viewing parameters" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            End Try
        End If
    End Sub

    Private Sub c1DateEdit1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        ' Keys.Enter has the value 13, the carriage return that the Enter key produces as a
        ' KeyChar.
        If Asc(e.KeyChar) = Keys.Enter Then
            If IsDate(c1DateEdit1.Text) Then
                SendKeys.Send("{Enter}")
            Else
                ' Text that is not a date is wiped on Enter instead of being kept.
                c1DateEdit1.Clear()
            End If
        End If
    End Sub

    Private Sub C1DateEdit2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            If IsDate(C1DateEdit2.Text) Then
                ' An end date before the start date is replaced by the start date, so start 10th
                ' and end 5th becomes end 10th, and the range is never inverted.
                If IsDate(c1DateEdit1.Text) AndAlso CDate(c1DateEdit1.Text) > CDate(C1DateEdit2.Text) Then
                    C1DateEdit2.Text = c1DateEdit1.Text
                    SendKeys.Send("{Enter}")
                Else
                    SendKeys.Send("{Enter}")
                End If
            Else
                C1DateEdit2.Clear()
            End If
        End If
    End Sub

    Private Function ValidateEntries() As Boolean

        ' The checks run in order (start format, end format, start expiry, end expiry), and the
        ' first failure shows its message and stops, so the user sees only one message.
        If Not IsDate(c1DateEdit1.Text) Then
            Call AMEMessageBoxShow(7)
            Return False
        End If

        If Not IsDate(C1DateEdit2.Text) Then
            Call AMEMessageBoxShow(8)
            Return False
        End If

        If CheckExpiryDate(c1DateEdit1.Text) = False Then
            Call AMEMessageBoxShow(20)
            Return False
        End If

        If CheckExpiryDate(C1DateEdit2.Text) = False Then
            Call AMEMessageBoxShow(20)
            Return False
        End If

        Return True

    End Function

    Private Sub c1DateEdit1_Leave(sender As Object, e As EventArgs) Handles c1DateEdit1.Leave

        If NewValidationPayrollDate(c1DateEdit1) Then

        End If

    End Sub

    Private Sub C1DateEdit2_Leave(sender As Object, e As EventArgs) Handles C1DateEdit2.Leave
        ' This handler passes both editors, unlike the start date's leave handler; the returned
        ' value is not used in either.
        If NewValidationPayrollDate(c1DateEdit1, C1DateEdit2, False) Then

        End If
    End Sub
End Class
