' Provides a maintenance form with three grids: employees, and pay and deduction entries for the
' year chosen in ComboBox2. On load, the form fills the year list, picks a starting year and calls
' UpdateScreen to fill all three grids. Changing the year reloads only the pay and deduction
' grids. Double-clicking a row opens a modal editor for that record. After an employee edit, the
' employee grid reloads only on OK; the pay and deduction grids reload after any edit.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Command
Partial Class PR_DateBaseMaintenance

    Private Sub ActCancel_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub PR_DateBaseMaintenance_Load( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle

        C1FlexGrid1.Cols(0).Width = C1FlexGrid1.Rows(0).HeightDisplay     'Dimension the width of the Mark column
        C1FlexGrid1.SelectionMode = SelectionModeEnum.ColumnRange
        C1FlexGrid1.ShowCursor = True

        ' Adding rows is allowed exactly when deleting is, so both settings stay in step.
        C1FlexGrid1.AllowAddNew = C1FlexGrid1.AllowDelete

        Call GetYearList(ComboBox2)
        ComboBox2.SelectedIndex = 0
        ' If the first entry parses with Val to a year later than the current one, the second
        ' entry is selected instead. This expects the list to hold at least two entries.
        If Val(ComboBox2.Text) > Today().Year() Then
            ComboBox2.SelectedIndex = 1
        End If
        UpdateScreen()


    End Sub
    ''' <summary>
    ''' Used only at load. The employee grid does not depend on the year, so the year handler
    ''' reloads just the other two grids.
    ''' </summary>
    Private Sub UpdateScreen()


        RetrieveEmployeeInfomationForDataBaseMaintenance(C1FlexGrid1)

        RetrievePayInfomationForDataBaseMaintenance(C1FlexGrid2, ComboBox2.Text)

        RetrieveDeductionInfomationForDataBaseMaintenance(C1FlexGrid3, ComboBox2.Text)

    End Sub

    Private Sub C1FlexGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FlexGrid1.DoubleClick
        Dim lngID As Long
        Dim r As PR_Employee
        Try
            ' Column 6 holds the employee ID. A zero or negative ID opens nothing, and any
            ' exception in this handler is swallowed.
            lngID = C1FlexGrid1.Item(C1FlexGrid1.Row, 6)
            If lngID > 0 Then
                r = New PR_Employee()
                ' The selected ID goes into the shared Utility field before the dialog is shown.
                Utility.g_strEmployeeID = lngID
                If (r.ShowDialog()) = System.Windows.Forms.DialogResult.OK Then
                    RetrieveEmployeeInfomationForDataBaseMaintenance(C1FlexGrid1)
                End If
                r.Dispose()
            End If

        Catch ex As System.Exception
        End Try
    End Sub


    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        RetrievePayInfomationForDataBaseMaintenance(C1FlexGrid2, ComboBox2.Text)

        RetrieveDeductionInfomationForDataBaseMaintenance(C1FlexGrid3, ComboBox2.Text)
    End Sub


    Private Sub C1FlexGrid2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FlexGrid2.DoubleClick

        Dim bl_IsFrQB As Boolean
        Dim l_Result As String
        ' Row 0 is the header, so a count above 1 means at least one data row exists to edit.
        If C1FlexGrid2.Rows.Count > 1 Then

            l_Result = C1FlexGrid2.GetDataDisplay(C1FlexGrid2.Row, 8).ToString
            ' Only an exact "NO" in column 7 clears the flag. Any other display text, including
            ' empty, opens PR_EditCheck.
            bl_IsFrQB = IIf(C1FlexGrid2.GetDataDisplay(C1FlexGrid2.Row, 7) = "NO", False, True)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            If bl_IsFrQB = True Then
                Dim oEditCheck As New PR_EditCheck
                oEditCheck.g_EntriesID = l_Result
                If (oEditCheck.ShowDialog()) = System.Windows.Forms.DialogResult.OK Then
                End If
                oEditCheck.Dispose()
            Else

                Dim sRow As New PR_ATFEntriesNew
                sRow.Text = "Edit Pay"
                sRow.g_EntriesID = l_Result
                If (sRow.ShowDialog()) = System.Windows.Forms.DialogResult.OK Then
                End If
                sRow.Dispose()

            End If
            ' This runs whatever the dialog returned, because the OK branches above are empty.
            RetrievePayInfomationForDataBaseMaintenance(C1FlexGrid2, ComboBox2.Text)
        End If
    End Sub

    Private Sub C1FlexGrid3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FlexGrid3.DoubleClick
        Dim bl_IsFrQB As Boolean
        Dim l_Result As String

        If C1FlexGrid3.Rows.Count > 1 Then

            ' Column 7 holds the entry ID and column 6 the flag here, each one column left of the
            ' pay grid's.
            l_Result = C1FlexGrid3.GetDataDisplay(C1FlexGrid3.Row, 7).ToString
            bl_IsFrQB = IIf(C1FlexGrid3.GetDataDisplay(C1FlexGrid3.Row, 6) = "NO", False, True)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            If bl_IsFrQB = True Then
                Dim oEditCheck As New PR_EditCheck
                oEditCheck.g_EntriesID = l_Result
                If (oEditCheck.ShowDialog()) = System.Windows.Forms.DialogResult.OK Then
                End If
                oEditCheck.Dispose()
            Else

                Dim sRow As New PR_ATFEntriesNew
                sRow.Text = "Edit Deduction"
                sRow.g_EntriesID = l_Result
                If (sRow.ShowDialog()) = System.Windows.Forms.DialogResult.OK Then
                End If
                sRow.Dispose()

            End If
            ' The deduction grid is reloaded for the current year, whatever the dialog returned.
            RetrieveDeductionInfomationForDataBaseMaintenance(C1FlexGrid3, ComboBox2.Text)

        End If
    End Sub
End Class
