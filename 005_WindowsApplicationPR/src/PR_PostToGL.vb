' Gathers payroll amounts for a pay period into a grid and posts them to the general ledger. Load
' sets default dates, fills the state list and binds one account dictionary to the debit and
' credit columns. Pressing Return in the end date, or toggling either check box, runs
' RetrieveEntriesInfomation, which refills the grid and rebuilds a "Total" row above the data. OK
' validates the dates and accounts, then PostToGL saves a header record, writes ledger rows,
' stamps tax payable rows with the new post ID and opens a report. Row 0 is the header and row 1
' the total; data starts at row 2, with debit in column 1, credit in 2, description in 3, check
' number in 4 and amount in 6.
Imports C1.Win.C1FlexGrid

Friend Class PR_PostToGL
    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

#Region "PR_PostToGL_Load"
    Private Sub PR_PostToGL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        'default with today date
        Me.C1DateEdit1.Value = Date.Today
        ' Only the begin and posting dates get a default. The end date starts empty, so
        ' ValidateEntries blocks posting until one is chosen, and choosing it with Return is what
        ' loads the grid.
        Me.C1DateEdit3.Value = Date.Today

        Call GetCustomerStatesList(Me.cmbState)
        ' The state selected here is the filter later passed to RetrieveEmployerExpenses.
        Me.cmbState.SelectedIndex = g_intDefaultIndexState_Setup

        Dim dict As New MultiColumnDictionary("", 0, False)
        GetChartOfAccountNumberListFromDB(dict)

        ' Debit and credit share one dictionary, so both columns map stored account keys to the
        ' same display list; ValidateAccountsNumber later requires those stored keys to be above
        ' zero.
        Me.C1FlexGrid1.Cols(1).DataMap = dict
        Me.C1FlexGrid1.Cols(2).DataMap = dict
    End Sub
#End Region
#Region "ActOK_Click"
    Private Sub ActOk_Click(sender As Object, e As EventArgs) Handles ActOk.Click

        ' Checks run in a fixed order: dates first, then that the grid has a data row, then that
        ' every data row has both accounts. The first failure shows a message and nothing is
        ' posted.
        If ValidateEntries() = True Then
            Try
                Me.Cursor = Cursors.WaitCursor
                ' More than two rows means at least one data row besides the header and the total
                ' row.
                If Me.C1FlexGrid1.Rows.Count > 2 Then
                    If ValidateAccountsNumber() = True Then
                        Call PostToGL()
                    Else
                        AMEMessageBoxShow(17, "Some Payroll entries needed the account number information to post to GL.")
                        Exit Sub
                    End If
                Else
                    AMEMessageBoxShow(18, "Grid don't have data. Unable to Post to G/L.")
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox("Unable to retrieve payroll information. Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If

    End Sub
#End Region
#Region "ValidateAccountsNumber"
    Private Function ValidateAccountsNumber() As Boolean
        ValidateAccountsNumber = True
        'first row is header, second row is the total, not need to validate those
        For intCount As Integer = 2 To Me.C1FlexGrid1.Rows.Count - 1
            ' A data row fails when its debit or its credit is zero or negative. The loop stops at
            ' the first failing row, so one bad row blocks the whole post.
            If (Me.C1FlexGrid1(intCount, 1) <= 0) Or (Me.C1FlexGrid1(intCount, 2) <= 0) Then
                ValidateAccountsNumber = False
                Exit For
            End If
        Next
    End Function
#End Region
#Region "ValidateEntries"
    Private Function ValidateEntries() As Boolean
        ' Each check sets the flag and returns at once on failure, so the user sees only the first
        ' problem found.
        Dim mblnError As Boolean
        'check dates

        mblnError = Not IsDate(Me.C1DateEdit1.Text)
        If mblnError = True Then
            AMEMessageBoxShow(7, "Please select Begin Pay date.")
            Return False
        End If
        mblnError = Not IsDate(Me.C1DateEdit2.Text)
        If mblnError = True Then
            AMEMessageBoxShow(8, "Please select End Pay date.")
            Return False
        End If

        mblnError = Not IsDate(Me.C1DateEdit3.Text)
        If mblnError = True Then
            AMEMessageBoxShow(8, "Please select Entry Posting date.")
            Return False
        End If
        'check expiry date of payroll
        mblnError = CheckExpiryDate(Me.C1DateEdit1.Text) = False
        If mblnError = True Then
            AMEMessageBoxShow(20, "Payroll has been close in this date.\nUnable to post to GL.")
            Return False
        End If
        mblnError = CheckExpiryDate(Me.C1DateEdit2.Text) = False
        If mblnError = True Then
            AMEMessageBoxShow(20, "Payroll has been close in this date.\nUnable to post to GL.")
            Return False
        End If
        mblnError = CheckExpiryDate(Me.C1DateEdit3.Text) = False
        If mblnError = True Then
            AMEMessageBoxShow(20, "Payroll has been close in this date.\nUnable to post to GL.")
            Return False
        End If
        Return True
    End Function
#End Region
#Region "C1DateEdit1_KeyPress"
    Private Sub c1DateEdit1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit1.KeyPress
        ' On Return, a valid date moves focus to the next control. Invalid text is cleared, so bad
        ' input never stays in the field.
        If Asc(e.KeyChar) = Keys.Return Then
            If IsDate(Me.C1DateEdit1.Text) Then
                System.Windows.Forms.SendKeys.Send("{TAB}")
            Else
                Me.C1DateEdit1.Clear()
            End If
        End If
    End Sub
#End Region
#Region "C1DateEdit2_KeyPress"
    Private Sub C1DateEdit2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If Asc(e.KeyChar) = Keys.Return Then
            If IsDate(Me.C1DateEdit2.Text) Then
                ' An end date earlier than the begin date is replaced by the begin date. For
                ' example, a begin of day 10 and an end of day 5 leave both on day 10 before the
                ' grid is loaded.
                If IsDate(Me.C1DateEdit1.Text) AndAlso (CDate(Me.C1DateEdit1.Text) > CDate(Me.C1DateEdit2.Text)) Then
                    Me.C1DateEdit2.Value = Me.C1DateEdit1.Value
                    System.Windows.Forms.SendKeys.Send("{TAB}")
                Else
                    System.Windows.Forms.SendKeys.Send("{TAB}")
                End If
                ' Retrieval runs only on Return with a valid end date, after any correction above,
                ' so the grid always uses the corrected range.
                Call RetrieveEntriesInfomation()
            Else
                Me.C1DateEdit2.Clear()
            End If
        End If

    End Sub
#End Region
#Region "c1DateEdit3_KeyPress"
    Private Sub c1DateEdit3_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit3.KeyPress
        If Asc(e.KeyChar) = Keys.Return Then
            If IsDate(Me.C1DateEdit3.Text) Then
                System.Windows.Forms.SendKeys.Send("{TAB}")
            Else
                ' Unlike the other two date fields, an invalid posting date is replaced with the
                ' current date and time instead of being cleared.
                Me.C1DateEdit3.Value = Now
            End If
        End If
    End Sub
#End Region
#Region "Retrieve Entries Information"
    Private Sub RetrieveEntriesInfomation()
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim datDate1, datDate2 As Date

            datDate1 = CType(Me.C1DateEdit1.Text, Date)
            ' Appending 23:59 makes the range cover the whole last day. An end date that would
            ' parse as midnight becomes 23:59 of that day, so entries stamped later that day are
            ' still included.
            datDate2 = CType(" " & Me.C1DateEdit2.Text & " 23:59 ", Date)
            ' Setting the count to 1 keeps only the header row. Clearing user data drops anything
            ' stored on the removed rows.
            Me.C1FlexGrid1.Rows.Count = 1 'clear all data row
            Me.C1FlexGrid1.Clear(ClearFlags.UserData)
            'get Employer Expenses
            If CheckPayrollEntries(datDate1, datDate2) = True Then
                Call UpdateTableInformation(datDate1, datDate2)
                RetrieveEmployerExpenses(Me.C1FlexGrid1, datDate1, datDate2, Me.cmbState.SelectedItem)
            End If
            'get Tax Deposits
            If Me.CheckBox1.Checked = True Then
                RetrieveTaxDepositsInformation(Me.C1FlexGrid1, datDate1, datDate2)
            End If
        Catch ex As Exception
            ' Rows filled before the failure are removed so a partial set cannot be posted.
            Me.C1FlexGrid1.Rows.Count = 1 'clear all data row
            MsgBox("Unable to retrieve payroll information. Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Exit Sub
        Finally
            ' Finally also runs after the Exit Sub in Catch, so the total row is always rebuilt.
            ' Clearing first avoids a second total row. Level 0 with group -1 gives one grand
            ' total of column 6, placed above the data as row 1.
            Me.C1FlexGrid1.Subtotal(AggregateEnum.Clear)
            Me.C1FlexGrid1.SubtotalPosition = SubtotalPositionEnum.AboveData
            Me.C1FlexGrid1.Subtotal(AggregateEnum.Sum, 0, -1, 6, "Total")
            Me.Cursor = Cursors.Default
        End Try

    End Sub
#End Region
#Region "Add New Information Before Posting"
    ''' <summary>
    ''' Merges entries that share credit, debit and description into one grid row with the summed
    ''' amount. The check number comes from the first entry of each group. For example, two entries
    ''' with credit 5, debit 3 and description Tax, with amounts 100 and 50, become one row of 150.
    ''' </summary>
    Private Sub AddNewInformationBeforePosting(lstPostToGL As List(Of Class_ListPostToGL))
        Dim intRow As Integer = 0
        Dim dblTotalAmount As Decimal = 0.0
        Dim mblnFirst As Boolean = True
        Dim mlngDebitID As Long = 0
        Dim mlngCreditID As Long = 0
        Dim mstrDescription As String = String.Empty
        Dim mstrCheckNumber As String = String.Empty

        If IsNothing(lstPostToGL) = False Then
            ' Sorting on the same three keys used for matching puts equal entries next to each
            ' other, so one pass finds every group.
            Dim lstFiltered As List(Of Class_ListPostToGL) = lstPostToGL.OrderBy(Function(c) c.idCredit).ThenBy(Function(c) c.idDebit).ThenBy(Function(c) c.strDescription).ToList()

            For Each item As Class_ListPostToGL In lstFiltered
                If mblnFirst = True Then
                    mlngDebitID = item.idDebit
                    mlngCreditID = item.idCredit
                    mstrDescription = item.strDescription
                    mstrCheckNumber = item.strCheckNumber
                    dblTotalAmount = item.dblTotalAmount
                    mblnFirst = False
                Else
                    If item.idCredit = mlngCreditID And item.idDebit = mlngDebitID And item.strDescription = mstrDescription Then
                        dblTotalAmount += item.dblTotalAmount
                    Else
                        ' A key change writes out the finished group, then starts a new group from
                        ' the current item.
                        Me.C1FlexGrid1.Rows.Add()
                        intRow = Me.C1FlexGrid1.Rows.Count - 1

                        Me.C1FlexGrid1(intRow, 1) = mlngDebitID 'Debit
                        Me.C1FlexGrid1(intRow, 2) = mlngCreditID 'Credit
                        Me.C1FlexGrid1(intRow, 3) = mstrDescription 'Description
                        Me.C1FlexGrid1(intRow, 4) = mstrCheckNumber
                        Me.C1FlexGrid1(intRow, 6) = dblTotalAmount 'Amount
                        mlngDebitID = item.idDebit
                        mlngCreditID = item.idCredit
                        mstrDescription = item.strDescription
                        mstrCheckNumber = item.strCheckNumber
                        dblTotalAmount = item.dblTotalAmount
                    End If
                End If
            Next
            ' The last group is written after the loop. An empty list still adds one row with zero
            ' accounts and a zero amount.
            Me.C1FlexGrid1.Rows.Add()
            intRow = Me.C1FlexGrid1.Rows.Count - 1

            Me.C1FlexGrid1(intRow, 1) = mlngDebitID 'Debit
            Me.C1FlexGrid1(intRow, 2) = mlngCreditID 'Credit
            Me.C1FlexGrid1(intRow, 3) = mstrDescription 'Description
            Me.C1FlexGrid1(intRow, 4) = mstrCheckNumber
            Me.C1FlexGrid1(intRow, 6) = dblTotalAmount 'Amount
        End If

    End Sub
#End Region
#Region "PostToGL"
    Private Sub PostToGL()
        Try

            Dim mlngPostID As Long = 0
            If Me.C1FlexGrid1.Rows.Count > 2 Then
                ' Starting identity values for both ledger tables are read before posting and
                ' passed to PostPayrollEntries together with the in-memory tables it fills.
                Dim mlngIdentity As Long = GetNextIdentityNumber("_GL_Ledger")
                Dim mlngIdentityDetails As Long = GetNextIdentityNumber("_GL_LedgerDetails")

                Dim md As DataTable = GetDataTable(AME_Table._GL_Ledger)
                Dim mdd As DataTable = GetDataTable(AME_Table._GL_LedgerDetails)

                Using db As New MyDatabaseContext(g_strConnectionString)
                    Dim objMain As New Main_PostToGL()

                    objMain.LedgerTypeEntries = 2
                    objMain.StartDate = Me.C1DateEdit1.Value
                    objMain.EndDate = Me.C1DateEdit2.Value
                    objMain.CreateDate = Now()
                    If IsDate(Me.C1DateEdit3.Value) Then
                        objMain.EntryDate = Me.C1DateEdit3.Value
                    End If
                    objMain.UserID = g_UserID

                    db.Main_PostToGL.InsertOnSubmit(objMain)
                    ' Submitting here saves the header, so objMain.Id holds the new post ID that
                    ' the ledger rows and tax payable rows refer to. A zero ID skips all later
                    ' writes.
                    db.SubmitChanges()
                    mlngPostID = objMain.Id

                    If mlngPostID <> 0 Then
                        If Me.C1FlexGrid1.Rows.Count > 2 Then
                            ' The posting date is parsed from the text of the entry date field,
                            ' not from its Value.
                            PostPayrollEntries(Me.C1FlexGrid1, md, mdd, mlngIdentity, mlngIdentityDetails, mlngPostID, Date.Parse(Me.C1DateEdit3.Text))

                            ' Marks the tax payable rows in the pay range with this post ID.
                            Call UpdatePostFlag_Payroll(Me.C1DateEdit1.Value, Me.C1DateEdit2.Value, mlngPostID)

                            ' Clearing the grid leaves it with no data rows, so a second OK fails
                            ' the row-count check and the same entries cannot be posted twice.
                            Me.C1FlexGrid1.Rows.Count = 1 'reset 
                        End If
                        ' The ledger tables filled by PostPayrollEntries are written only here,
                        ' after the tax payable rows are flagged.
                        UpdateTable(md, "_GL_Ledger")
                        UpdateTable(mdd, "_GL_LedgerDetails")

                        Call PrintReport(CStr(mlngPostID))

                    End If

                End Using
            End If
        Catch ex As Exception
            MsgBox("Unable to post information to GL. " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub
#End Region
#Region "Update Post Flag for Payroll"
    ''' <summary>
    ''' With CheckBox1 checked, the lower bound is inclusive (&gt;=). Otherwise it is strictly
    ''' greater, so rows whose LastPayDate equals the begin date keep their current PostID. Values
    ''' go in as command parameters.
    ''' </summary>
    Private Sub UpdatePostFlag_Payroll(datDate1 As Date, datDate2 As Date, lngPostID As Long)
        Using dbPayroll As New MyDatabaseContext(g_strConnectionString)
            'pay tax
            If Me.CheckBox1.Checked = True Then
                dbPayroll.ExecuteCommand("UPDATE PR_TaxPayable SET PostID = {0} WHERE (LastPayDate  >= {1}) AND (" & _
                 "LastPayDate <= {2})", lngPostID, datDate1, datDate2)
            Else
                dbPayroll.ExecuteCommand("UPDATE PR_TaxPayable SET PostID = {0} WHERE (LastPayDate > {1}) AND (" & _
         "LastPayDate <= {2})", lngPostID, datDate1, datDate2)
            End If
        End Using

    End Sub
#End Region

    Private Sub C1FlexGrid1_OwnerDrawCell(sender As Object, e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles C1FlexGrid1.OwnerDrawCell
        ' Don't do anything if we are not in the row column range.
        If e.Row >= Me.C1FlexGrid1.Rows.Fixed And e.Col = Me.C1FlexGrid1.Cols.Fixed - 1 Then
            ' Set a row nuumer in the row header.
            Dim r As Integer = e.Row - Me.C1FlexGrid1.Rows.Fixed + 1
            e.Text = r.ToString()
        End If
    End Sub
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' Both dates must be valid before the grid is reloaded. Otherwise a check box change
        ' leaves the grid as it is.
        If IsDate(Me.C1DateEdit1.Text) AndAlso IsDate(Me.C1DateEdit2.Text) Then
            Call RetrieveEntriesInfomation()
        End If
    End Sub
    Private Sub PrintReport(ByVal strID As String)
        Dim mstrDetail As String = String.Empty
        Try
            ' The report takes its selection from globals, so both must be set before ShowDialog
            ' opens it.
            Using aTaxAccReport As New PR_ReportC1PrintDocument
                g_ReportIndex = 69 ' reportID=69 is for PR_ReportsPostToGL.
                mstrDetail = strID & " and 1=1 " 'default value
                g_strReportParameters = mstrDetail
                If aTaxAccReport.ShowDialog() = Windows.Forms.DialogResult.OK Then
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
#Region "C1DateEdit1_Leave"
    Private Sub c1DateEdit1_Leave(sender As Object, e As EventArgs) Handles C1DateEdit1.Leave
        If NewValidationPayrollDate(Me.C1DateEdit1) Then
            Exit Sub
        End If

    End Sub

#End Region
#Region "C1DateEdit2_Leave"
    Private Sub C1DateEdit2_Leave(sender As Object, e As EventArgs) Handles C1DateEdit2.Leave
        If NewValidationPayrollDate(Me.C1DateEdit1, Me.C1DateEdit2, False) Then
            Exit Sub
        End If

    End Sub
#End Region
#Region "C1DateEdit3_Leave"
    Private Sub C1DateEdit3_Leave(sender As Object, e As EventArgs) Handles C1DateEdit3.Leave
        If NewValidationPayrollDate(Me.C1DateEdit3) Then
            Exit Sub
        End If

    End Sub
#End Region

#Region "CheckBox2_CheckedChanged"
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        ' Behaves like CheckBox1: a change reloads the grid only when both dates are valid.
        If IsDate(Me.C1DateEdit1.Text) AndAlso IsDate(Me.C1DateEdit2.Text) Then
            RetrieveEntriesInfomation()
        End If
    End Sub
#End Region
    Private Sub C1Button1_Click(sender As Object, e As EventArgs) Handles C1Button1.Click
        Dim printDoc As System.Drawing.Printing.PrintDocument = Me.C1FlexGrid1.PrintParameters.PrintDocument

        Me.C1FlexGrid1.PrintParameters.HeaderFont = New Font("Times New Roman", 12, FontStyle.Bold)
        Me.C1FlexGrid1.PrintParameters.FooterFont = New Font("Times New Roman", 8, FontStyle.Italic)

        ' Prints the grid as shown, total row included, scaled to the page width, after the print
        ' dialog. The header holds the title and the footer holds the print time and page numbers.
        Me.C1FlexGrid1.PrintGrid("Entry Payroll" _
                  , PrintGridFlags.FitToPageWidth Or PrintGridFlags.ShowPrintDialog _
                  , "Date Printed: " _
                  & String.Format(DateTime.Now.ToString, "g") _
                  , "Page {0} of {1} Pages")

    End Sub
End Class
