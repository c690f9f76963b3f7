''' <summary>
''' Gathers a pay-period date range, an optional employee, a sort order, the miscellaneous
''' deductions picked in a grid and a checkbox, and passes them to the report form as a single
''' comma-separated parameter string. On load, the employee grid's code and name columns get lookup
''' maps, the deduction grid gets its list and row labels, and the start date defaults to today. OK
''' validates both dates, builds the string in a fixed order, and stores it and report index 76 in
''' shared globals before opening the report dialog.
''' </summary>
Friend Class PR_MiscDeductionReport

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub PR_MiscDeductionReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        'Populate Employee Combo box and set collection
        Dim cboCollection As String
        cboCollection = "Select Employee_Number from PR_Employee_Master order by Employee_First_Name"
        ' cboCollection is reused as the dictionary's item source right after this call, so its
        ' value after GetEmployeeList returns is what the grid column shows.
        GetEmployeeList(cboCollection, True)
        Dim dic As New C1.Win.C1FlexGrid.MultiColumnDictionary(cboCollection, 0, False)
        C1FlexGrid6.Cols(1).DataMap = dic

        cboCollection = "Select Employee_Last_Name + ', ' + Employee_First_Name from PR_Employee_Master order by Employee_Last_Name"
        GetEmployeeList(cboCollection, False)
        ' The name column keys on column 1 while the code column above keys on column 0.
        Dim dic1 As New C1.Win.C1FlexGrid.MultiColumnDictionary(cboCollection, 1, False)
        C1FlexGrid6.Cols(2).DataMap = dic1

        GetListSortOrder(cmbSortOrder)
        cmbSortOrder.SelectedIndex = 0

        MiscellaneousDeductionTableSetup()

        c1DateEdit1.Value = Date.Today
    End Sub

    Private Sub MiscellaneousDeductionTableSetup()
        'Setup deduction list grid
        Dim dic As New C1.Win.C1FlexGrid.MultiColumnDictionary("", 1, False)
        GetMiscDeductionList(dic)
        C1FlexGrid2.Cols(1).DataMap = dic

        ' Labels rows 1 to 6 in the fixed column with their own numbers, so row 3 shows 3.
        For x = 1 To 6
            C1FlexGrid2.Item(x, 0) = x
        Next
    End Sub

    Private Sub ActOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActOk.Click

        If ValidateEntries() = True Then
            Try
                Dim strReportParameters As String = String.Empty
                Using frmPrintReport As New PR_ReportC1PrintDocument
                g_ReportIndex = 76
                ' The parameter order is start date, end date, employee code, sort index, one
                ' value per deduction row, then the check state. For example, with no employee,
                ' sort index 2, six deduction rows with only rows 1 and 3 filled, and the box
                ' checked, the part after the dates reads "0,2,A,0,B,0,0,0,1".
                strReportParameters = Me.c1DateEdit1.Text & "," & Me.C1DateEdit2.Text & ","

                'Employee selection
                If C1FlexGrid6.GetDataDisplay(0, 1).Length <> 0 Then
                    Dim nametab() As String
                    ' The cell value can hold tab-separated columns, and only the first part is
                    ' sent.
                    nametab = C1FlexGrid6.Item(0, 1).ToString.Split(CChar(vbTab))
                    strReportParameters = strReportParameters & nametab(0) & ","
                Else
                    strReportParameters = strReportParameters & "0" & ","
                End If

                'Report Order
                If cmbSortOrder.SelectedIndex < 0 Then
                    strReportParameters = strReportParameters & "0" & ","
                Else
                    strReportParameters = strReportParameters & Me.cmbSortOrder.SelectedIndex & ","
                End If

                For x = C1FlexGrid2.Rows.Fixed To C1FlexGrid2.Rows.Count - 1
                    ' Empty rows still send 0, so every deduction keeps its position in the
                    ' string.
                    If IsNothing(C1FlexGrid2.Item(x, 1)) Then
                        strReportParameters = strReportParameters & "0" & ","
                    Else
                        strReportParameters = strReportParameters & C1FlexGrid2.Item(x, 1) & ","
                    End If
                Next
                ' Concatenating the CheckState enum gives its number: 0 for unchecked, 1 for
                ' checked, 2 for indeterminate.
                strReportParameters = strReportParameters & CheckBox2.CheckState
                g_strReportParameters = strReportParameters
                If frmPrintReport.ShowDialog = DialogResult.OK Then
                End If
                End Using
            Catch ex As Exception
                ' Any failure while building the string or showing the report ends here with a
                ' message, and nothing is retried.
                MsgBox("Print report Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            End Try
        End If
    End Sub

    Private Function ValidateEntries() As Boolean
        Try
            ' The only check is whether CDate can convert the value, and the converted date itself
            ' is discarded.
            Dim dt As Date = CDate(c1DateEdit1.Value)
        Catch
            MessageBox.Show("Please enter the start date for the pay period.")
            Return False
        End Try
        Try
            Dim dt As Date = CDate(C1DateEdit2.Value)
        Catch
            MessageBox.Show("Please enter the end date for the pay period.")
            Return False
        End Try
        Return True
    End Function


#Region "   ** C1FlexGrid6  **  Payee "
    Private Sub C1FlexGrid6_CellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid6.CellChanged
        'if the user chooses the code change the corresponding name, and vice versa
        If e.Col = 1 Then
            ' Whichever column the user edits, its value is copied to the other cell in row 0, so
            ' code and name stay matched.
            Me.C1FlexGrid6.Item(0, 2) = Me.C1FlexGrid6.Item(0, 1)
        Else
            Me.C1FlexGrid6.Item(0, 1) = Me.C1FlexGrid6.Item(0, 2)
        End If

    End Sub
#End Region

    Private Sub c1DateEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        ' Enter on a valid date moves focus on with Tab, and text that is not a date is cleared.
        If Asc(e.KeyChar) = CInt(Keys.Enter) Then
            If IsDate(Me.c1DateEdit1.Text) Then
                SendKeys.Send("{TAB}")
            Else
                Me.c1DateEdit1.Clear()
            End If
        End If
    End Sub

    Private Sub C1DateEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If Asc(e.KeyChar) = CInt(Keys.Enter) Then

            If IsDate(Me.C1DateEdit2.Text) Then
                ' An end date earlier than the start date is replaced by the start date; for
                ' example, a start on the 15th and an end on the 10th both become the 15th.
                If IsDate(Me.c1DateEdit1.Text) AndAlso CDate(Me.c1DateEdit1.Text) > CDate(Me.C1DateEdit2.Text) Then
                    C1DateEdit2.Text = c1DateEdit1.Text
                    SendKeys.Send("{TAB}")
                Else
                    SendKeys.Send("{TAB}")
                End If
            Else
                Me.C1DateEdit2.Clear()
            End If
        End If
    End Sub

    Private Sub c1DateEdit1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1DateEdit1.Leave
        If NewValidationPayrollDate(c1DateEdit1) Then
        End If
    End Sub

    Private Sub C1DateEdit2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1DateEdit2.Leave
        If NewValidationPayrollDate(c1DateEdit1, C1DateEdit2, True) Then
        End If
    End Sub

End Class
