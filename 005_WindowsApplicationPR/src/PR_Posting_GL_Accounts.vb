''' <summary>
''' Edits the payroll general-ledger posting accounts in a grid, where each summary account code
''' gets a debit and a credit chart-of-accounts number picked from one shared dropdown map. Grid
''' columns are fixed by position: 1 is the short name, 2 the debit, 3 the credit and 4 the CodeID.
''' On load the department rows for the selected department (department 1 when none is selected) are
''' filled first, and the summary tax codes are appended below them. Picking another department
''' rebuilds the grid from the department rows only. Saving calls DeleteResAccountInfo for the
''' department, then inserts one PR_ResAccountInfo record per filled grid row, tax rows included, in
''' a single SubmitChanges.
''' </summary>
Friend Class PR_Posting_GL_Accounts

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click

        Me.Close()

    End Sub

    Private Sub PR_GL_Accounts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle

        Call GetDepartmentList(cmbDepartment)

        C1FlexGrid1.ShowCursor = True

        ' One dictionary object serves both the debit and the credit column, so the two dropdowns
        ' offer the same account list and show the same text for a stored number.
        Dim objDictionary As C1.Win.C1FlexGrid.MultiColumnDictionary = New C1.Win.C1FlexGrid.MultiColumnDictionary("", 0, False)
        Call GetChartOfAccountNumberListFromDB(objDictionary)
        C1FlexGrid1.Cols(2).DataMap = objDictionary
        C1FlexGrid1.Cols(3).DataMap = objDictionary

        ' The first department is selected before loading; with none, the accounts are those of
        ' department 1 (the company).
        If cmbDepartment.Items.Count > 0 Then cmbDepartment.SelectedIndex = 0

        ' The order matters because tax rows are appended after the department rows; calling Aux
        ' first would have its rows wiped by the Clear and row reset in RetrieveEntriesInfomation.
        Call RetrieveEntriesInfomation()
        Call AuxRetrieveEntriesInfomation()

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch with one row per summary department account code, filling
    ''' debit and credit from the values saved for the selected department.
    ''' </summary>
    Private Sub RetrieveEntriesInfomation()

        C1FlexGrid1.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
        ' Row 0 is the header, so resetting the count to 1 drops every data row, including tax
        ' rows appended by AuxRetrieveEntriesInfomation.
        C1FlexGrid1.Rows.Count = 1
        Dim nItemIndex As Integer = 0
        Cursor.Current = Cursors.WaitCursor

        Dim nDepartmentID As Long
        Dim strSQLString As String = String.Empty
        nDepartmentID = 1

        ' If(object, default) returns SelectedValue unless it is Nothing, so with no selection the
        ' department falls back to 1.
        nDepartmentID = If(cmbDepartment.SelectedValue, nDepartmentID)

        Try

            Dim foudRow() As DataRow
            Dim strExpression As String
            strExpression = String.Empty

            strSQLString = "SELECT * FROM dbo.PR_ResAccountCode WHERE (PR_ResAccountCode.DepartmentID =" & (nDepartmentID) & ")"

            ' The saved debit/credit pairs for this department are read into memory once and
            ' matched per code below, instead of running one query per row.
            Dim data As DataTable = QueryDatabaseForTable("TempYerEndControlOffices_Table", strSQLString)

            ' Only codes whose info record is marked Summary 'Y' get a row; codes without such a
            ' record are not listed.
            strSQLString = "SELECT PR_ResAccountCode.CodeID, PR_ResAccountCode.ShortCodeName " & _
                           "FROM dbo.PR_ResAccountCode " & _
                           "INNER JOIN dbo.PR_ResAccountInfo ON PR_ResAccountCode.CodeID = PR_ResAccountInfo.CodeID " & _
                           "WHERE (PR_ResAccountInfo.Summary ='Y')"

            Using cnPR As New SqlServerCe.SqlCeConnection(g_strConnectionString)

                Using cmdPR As New SqlServerCe.SqlCeCommand(strSQLString, cnPR)
                    cnPR.Open()

                    Try

                        Using dr As SqlServerCe.SqlCeDataReader = cmdPR.ExecuteReader()
                            Do While dr.Read

                                C1FlexGrid1.Rows.Add()
                                nItemIndex = C1FlexGrid1.Rows.Count - 1
                                C1FlexGrid1(nItemIndex, 1) = dr.Item("ShortCodeName").ToString
                                C1FlexGrid1(nItemIndex, 4) = dr.Item("CodeID").ToString

                                strExpression = "CodeID = " & dr.Item("CodeID").ToString
                                ' DataTable.Select filters the in-memory table; for example,
                                ' CodeID 7 gives the expression "CodeID = 7". With no match the
                                ' loop runs zero times (upper bound -1) and debit and credit stay
                                ' blank; with several matches the last one wins.
                                foudRow = data.Select(strExpression)

                                For index As Integer = 0 To foudRow.GetUpperBound(0)
                                    C1FlexGrid1(nItemIndex, 2) = foudRow(index)("Debit")
                                    C1FlexGrid1(nItemIndex, 3) = foudRow(index)("Credit")
                                Next

                            Loop
                        End Using
                    Catch ex As Exception
                        ' A failure while reading leaves the rows added so far in the grid.
                        MsgBox(ex.Message)
                    Finally
                        cnPR.Close()
                    End Try

                End Using

            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Appends one row per summary tax account code after the existing rows without clearing them,
    ''' using the same column layout as the department rows.
    ''' </summary>
    Private Sub AuxRetrieveEntriesInfomation()

        Dim nItemIndex As Integer = 0
        Cursor.Current = Cursors.WaitCursor

        Dim strSQLString As String = String.Empty

        Try

            Dim foudRow() As DataRow
            Dim nStatewideTransitTaxID As Long = 0
            nStatewideTransitTaxID = RetrieveStatewideTransitTaxID()

            Dim strExpression As String
            strExpression = String.Empty

            strSQLString = "SELECT * FROM dbo.PR_TaxAccountCode"

            ' Unlike the department query, Debit and Credit here come from the tax code table
            ' itself with no department filter, so the same tax values appear whatever department
            ' is selected.
            Dim data As DataTable = QueryDatabaseForTable("TempTaxAccountCode_Table", strSQLString)

            strSQLString = "SELECT PR_TaxAccountCode.CodeID, PR_TaxAccountCode.ShortCodeName " & _
                           "FROM dbo.PR_TaxAccountCode " & _
                           "INNER JOIN dbo.PR_TaxAccountInfo ON PR_TaxAccountCode.CodeID = PR_TaxAccountInfo.CodeID " & _
                           "WHERE (PR_TaxAccountInfo.Summary ='Y')"

            Using cnPR As New SqlServerCe.SqlCeConnection(g_strConnectionString)

                Using cmdPR As New SqlServerCe.SqlCeCommand(strSQLString, cnPR)
                    cnPR.Open()

                    Try

                        Using dr As SqlServerCe.SqlCeDataReader = cmdPR.ExecuteReader()
                            Do While dr.Read

                                C1FlexGrid1.Rows.Add()
                                nItemIndex = C1FlexGrid1.Rows.Count - 1
                                C1FlexGrid1(nItemIndex, 1) = dr.Item("ShortCodeName").ToString
                                C1FlexGrid1(nItemIndex, 4) = dr.Item("CodeID").ToString

                                strExpression = "CodeID = " & dr.Item("CodeID").ToString
                                foudRow = data.Select(strExpression)

                                For index As Integer = 0 To foudRow.GetUpperBound(0)
                                    C1FlexGrid1(nItemIndex, 2) = foudRow(index)("Debit")
                                    C1FlexGrid1(nItemIndex, 3) = foudRow(index)("Credit")
                                Next

                            Loop
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    Finally
                        cnPR.Close()
                    End Try

                End Using

            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub cmbDepartment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDepartment.KeyDown

        ' Enter moves focus only while the list is closed, so Enter inside an open dropdown still
        ' just confirms the choice.
        If cmbDepartment.DroppedDown = False Then
            If e.KeyCode = Keys.Enter Then
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            End If
        End If

    End Sub

    Private Sub PR_GL_Accounts_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter is turned into Tab so the user can move from field to field with Enter.
            SendKeys.Send("{TAB}")
        End If

    End Sub

    Private Sub C1FlexGrid_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid1.BeforeEdit

    End Sub

    Private Sub cmbDepartment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDepartment.SelectedIndexChanged
        ' Only the department rows are rebuilt here; the tax rows appended on load are not
        ' re-added.
        Call RetrieveEntriesInfomation()
    End Sub

    Private Sub ActSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActSave.Click

        Try

            Dim dbPRdatabaseContext As New MyDatabaseContext(g_strConnectionString)

            Dim nDepartmentID As Long
            nDepartmentID = 1
            nDepartmentID = If(cmbDepartment.SelectedValue, nDepartmentID)
            ' This runs before any row is checked, so it has already been called even when a later
            ' row stops the save.
            Call DeleteResAccountInfo(nDepartmentID)

            If C1FlexGrid1.Rows.Count > 1 Then

                Dim nItemIndex As Integer

                For nItemIndex = 1 To C1FlexGrid1.Rows.Count - 1

                    ' A row is stored only if both cells are neither DBNull nor Nothing; a row
                    ' missing either value is skipped without a message.
                    Dim bHasText As Boolean = ((Not IsDBNull(C1FlexGrid1(nItemIndex, 2))) And (Not IsDBNull(C1FlexGrid1(nItemIndex, 3))))
                    Dim bNotEmpty As Boolean
                    Dim bIsValid As Boolean

                    If bHasText Then

                        bNotEmpty = ((Not IsNothing(C1FlexGrid1(nItemIndex, 2))) And (Not IsNothing(C1FlexGrid1(nItemIndex, 3))))

                        If bNotEmpty Then

                            ' Under late binding each cell is compared with 0; for example, debit
                            ' 1010 and credit 0 gives False and stops the save, while 1010 and
                            ' 2020 passes.
                            bIsValid = ((C1FlexGrid1(nItemIndex, 2) <> 0) And _
                                        (C1FlexGrid1(nItemIndex, 3) <> 0))

                            If bIsValid Then

                                Dim objPR_ResAccountInfo As New PR_ResAccountInfo

                                With objPR_ResAccountInfo

                                    .CreateDate = Now
                                    ' Every row, tax rows included, is stored under the selected
                                    ' department with the CodeID taken from column 4.
                                    .CodeID = C1FlexGrid1(nItemIndex, 4)
                                    .Debit = C1FlexGrid1(nItemIndex, 2)
                                    .Credit = C1FlexGrid1(nItemIndex, 3)

                                    .DepartmentID = nDepartmentID

                                End With

                                dbPRdatabaseContext.PR_ResAccountInfo.InsertOnSubmit(objPR_ResAccountInfo)

                            Else
                                MessageBox.Show("Debit account code and Credit account code cannot be the same for the row: " & (C1FlexGrid1(nItemIndex, 1)).ToString)
                                ' Leaving here skips SubmitChanges, so none of the inserts queued
                                ' for earlier rows are written, and the form stays open.
                                Exit Sub
                            End If

                        End If

                    End If

                Next

                ' All queued inserts are written in one call; if it throws, the Catch reports the
                ' error and the form stays open.
                dbPRdatabaseContext.SubmitChanges()

            End If

            ' The form also closes when the grid has no data rows, in which case nothing is
            ' inserted.
            Me.Close()

        Catch ex As Exception
            MsgBox("An error occured while saving the record information " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click

        If ValidateEntries() Then

            Try
                Dim PrintForm As New PR_ReportC1PrintDocument

                ' The global report index is set before the print form is shown, and the grid
                ' control itself is handed over by reference.
                g_ReportIndex = 92

                PrintForm.fgTemp1 = C1FlexGrid1

                If PrintForm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                End If
                PrintForm.Dispose()
            Catch ex As Exception
                MsgBox("An error occured while displaying the report. " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            End Try

        End If

    End Sub

    Private Function ValidateEntries() As Boolean

        ' Always returns True, so this check never blocks printing.
        ValidateEntries = True

    End Function

End Class
