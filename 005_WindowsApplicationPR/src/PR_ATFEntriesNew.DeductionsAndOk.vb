' Loads a check's stored deductions into two grids by type, makes Enter act as Tab on the form,
' and handles the OK button that validates and saves a check. Saving branches on g_EntriesID: when
' it is empty, the employee and date are checked against existing checks, and after a successful
' save the entry fields are reset for another check. Otherwise, a successful save is followed by
' DeleteCheckInfo on that id and the form closes.
Imports System.Data.SqlServerCe
Imports C1.Win.C1FlexGrid

Partial Class PR_ATFEntriesNew
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub RetrieveDeductionInfomation(ByVal CheckID As Long)
        Dim RowIndex As Integer = 0
        ' The load runs only while blnFlagDeductionInfo is set. The flag is cleared even after a
        ' failed query, so the load is not retried until something sets it again.
        If blnFlagDeductionInfo = True Then
            Try
                Dim DB As New MyDatabaseContext(g_strConnectionString)
                ' Tracking is turned off because the rows are only read into the grids.
                DB.ObjectTrackingEnabled = False

                Dim TblDeduction = From Deducts In DB.PR_DeductionInformation
                                           Where (Deducts.Main_CheckRegister.Id.Equals(CheckID))
                                           Order By Deducts.IdDescription
                                           Select Deducts.Id, Deducts.IdDescription, Deducts.PR_Descriptions.CodeID, Deducts.Amount, Deducts.StateCode, LocalCode = Deducts.PR_LocalityCode.TaxCode

                ' Rows arrive ordered by IdDescription. Type 2 rows go to C1FlexGrid2, type 4 rows
                ' go to C1FlexGrid4, and other types are skipped. For example, a type 4 row added
                ' when C1FlexGrid4 has 3 rows lands at index 3, with the code in column 0 and the
                ' amount in column 1.
                For Each row In TblDeduction
                    Dim Type As Short
                    Type = row.IdDescription
                    If Type = 2 Then
                        Me.C1FlexGrid2.Rows.Add()
                        RowIndex = Me.C1FlexGrid2.Rows.Count - 1
                        Me.C1FlexGrid2.Item(RowIndex, 0) = row.CodeID
                        Me.C1FlexGrid2.Item(RowIndex, 1) = row.Amount

                    ElseIf Type = 4 Then
                        Me.C1FlexGrid4.Rows.Add()
                        RowIndex = Me.C1FlexGrid4.Rows.Count - 1
                        Me.C1FlexGrid4.Item(RowIndex, 0) = row.CodeID
                        Me.C1FlexGrid4.Item(RowIndex, 1) = row.Amount

                    End If
                Next row
            Catch ex As Exception
                MsgBox("Cannot retrieve deduction information. Information: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            End Try

            blnFlagDeductionInfo = False
        End If
    End Sub

    Private Sub ActivitiesForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")

        End If
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click

        Dim strBody As String
        strBody = " Do you want to save the changes you made?"

        ' CheckEntriesFirst runs before validation; if ValidateEntries returns False, the click
        ' does nothing more.
        Call CheckEntriesFirst()

        If ValidateEntries() = False Then
        Else

            If g_EntriesID.Length = 0 Then
                Dim Answer As DialogResult
                Dim blnContinue As Boolean = False
                Dim ErrorList As ErrorForm
                Dim dtmDateReg As Date = C1DateEdit1.Value
                ' The employee value is read from cell (0,1) of C1FlexGrid6.
                If EmployeeHasCheckForThisDate(dtmDateReg.ToShortDateString, C1FlexGrid6(0, 1)) = True Then

                    ErrorList = New ErrorForm
                    ErrorList.g_blnFlagYes = True
                    ErrorList.g_strTextMSG = "The employee already has a check for this date." & vbLf & vbLf & _
                                                 "Do you want to continue saving the check?"
                    If ErrorList.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                        blnContinue = True
                    Else
                        blnContinue = False
                    End If
                Else
                    blnContinue = True
                End If

                If blnContinue = True Then
                    Answer = MessageBox.Show(strBody, g_MSGText, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    ' Declining the confirmation leaves everything unsaved.
                    If Answer <> Windows.Forms.DialogResult.Yes Then Exit Sub


                    If SaveCheck() = True Then
                        NewCheck()
                        ' These cells are cleared after NewCheck so the next entry starts without
                        ' an employee; a ComboBox1 selection of index 3 is also reset to 0.
                        C1FlexGrid6(0, 1) = Nothing
                        C1FlexGrid6(0, 2) = Nothing
                        If ComboBox1.SelectedIndex = 3 Then ComboBox1.SelectedIndex = 0
                    End If
                End If
            Else
                Dim Answer As DialogResult
                Answer = MessageBox.Show(strBody, g_MSGText, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                If Answer <> Windows.Forms.DialogResult.Yes Then Exit Sub

                If SaveCheck() = True Then
                    ' DeleteCheckInfo runs only after SaveCheck reports success.
                    Call DeleteCheckInfo(g_EntriesID)
                    Me.Close()
                End If
            End If
        End If


    End Sub

End Class
