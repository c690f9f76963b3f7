
' Lists the GL postings whose LedgerTypeEntries is 2, newest first, in a grid, and lets the user
' reverse one of them. A double-click, or the right-click menu, on a row whose UnPostGL cell is
' empty asks for confirmation first. After confirmation it shows that posting's report, flags the
' posting and its linked allocation, AR and AP rows with UnPostGL = 1, and then reloads the grid.
' The hidden Id in column 1 of the selected row is the key that every handler reads. The context
' menu field is replaced on each right-click and disposed when the form closes.
Partial Class PR_UnPostingFromGL

    ''' <summary>
    ''' Keeps the most recently built row menu so that the next right-click or the form close can
    ''' dispose it.
    ''' </summary>
    Private m_RowMenu As ContextMenuStrip

    Private Sub PR_UnPostingFromGL_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If m_RowMenu IsNot Nothing Then m_RowMenu.Dispose()
    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub AR_PostToGL_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Call RetrieveInfomation()
    End Sub

    Private Sub RetrieveInfomation()
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim pr_Context As New MyDatabaseContext(g_strConnectionString)
            ' Tracking is turned off because the context only reads here, and the query itself is
            ' bound as the grid's data source.
            pr_Context.ObjectTrackingEnabled = False

            ' The projection fixes the field order, and the caption indices below depend on it.
            ' Column 0 is the fixed header column, so Id through CreateDate fall into grid columns
            ' 1 to 6 and UnPostGL is column 5.
            Dim pr = (From pr_Query In pr_Context.Main_PostToGL Order By pr_Query.CreateDate Descending
                                        Where pr_Query.LedgerTypeEntries = 2
                                        Select New With {.Id = pr_Query.Id, _
                                                            .EntryDate = pr_Query.EntryDate, _
                                                            .StartDate = pr_Query.StartDate, _
                                                            .EndDate = pr_Query.EndDate, _
                                                            .UnPostGL = pr_Query.UnPostGL, _
                                                            .CreateDate = pr_Query.CreateDate})

            Me.C1FlexGridActivities.DataSource = pr
            Me.C1FlexGridActivities.Cols(1).Caption = "ID"
            ' Id stays bound but hidden; the handlers read it through GetDataDisplay(Row, 1).
            Me.C1FlexGridActivities.Cols(1).Visible = False
            Me.C1FlexGridActivities.Cols(2).Caption = "ENTRY DATE"
            Me.C1FlexGridActivities.Cols(3).Caption = "START PERIOD"
            Me.C1FlexGridActivities.Cols(4).Caption = "END PERIOD"
            Me.C1FlexGridActivities.Cols(5).Caption = "UNPOST G/L"
            Me.C1FlexGridActivities.Cols(6).Caption = "CREATE DATE"

            Me.C1FlexGridActivities.AutoSizeCols()
            ' OwnerDraw is required for the OwnerDrawCell handler to run and write row numbers.
            Me.C1FlexGridActivities.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
            Me.C1FlexGridActivities.AllowFiltering = True
            Me.C1FlexGridActivities.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop

        Catch ex As Exception
            AMEMessageBoxShow(0, ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub C1FlexGrid_OwnerDrawCell(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles C1FlexGridActivities.OwnerDrawCell
        ' Only data rows in the last fixed column get numbered. For example, with one fixed row,
        ' grid row 1 shows 1 and grid row 4 shows 4.
        If e.Row >= C1FlexGridActivities.Rows.Fixed And e.Col = C1FlexGridActivities.Cols.Fixed - 1 Then
            Dim intNo As Integer = e.Row - C1FlexGridActivities.Rows.Fixed + 1
            e.Text = intNo.ToString
        End If
    End Sub

    Private Sub C1FlexGrid_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FlexGridActivities.MouseDoubleClick
        If C1FlexGridActivities.MouseRow > 0 Then
            Dim strID As String = String.Empty
            ' Reads the current Row rather than MouseRow, so it relies on the first click of the
            ' double-click having selected the row.
            strID = C1FlexGridActivities.GetDataDisplay(C1FlexGridActivities.Row, 1)

            If strID.Length > 0 Then
                ' A Nothing in column 5 (UnPostGL) marks a posting not yet unposted, so rows
                ' already flagged ignore the double-click.
                If IsNothing(C1FlexGridActivities(C1FlexGridActivities.Row, 5)) Then
                    Dim msg As String = Nothing
                    Dim myDialogResult As New DialogResult
                    msg = "Do you want to UnPost From GL ?"

                    myDialogResult = MessageBox.Show(msg, g_MSGText, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)

                    If myDialogResult <> DialogResult.OK Then Exit Sub

                    ' The report dialog is modal and shows before the update runs. The reload
                    ' afterwards fills UnPostGL for this row, so it no longer responds.
                    Call PrintReport(strID)
                    Call UnPostFromGL(strID)
                    RetrieveInfomation()
                End If
            End If


        End If
    End Sub

    Private Sub C1FlexGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FlexGridActivities.MouseDown
        If C1FlexGridActivities.MouseRow > 0 And e.Button = Windows.Forms.MouseButtons.Right Then
            ' Moves the selection to the clicked row because both menu handlers act on the current
            ' Row.
            C1FlexGridActivities.Row = C1FlexGridActivities.MouseRow
            If IsNothing(C1FlexGridActivities(C1FlexGridActivities.Row, 5)) Then

                ' Each right-click builds a fresh menu, so the previous one is disposed first.
                If m_RowMenu IsNot Nothing Then m_RowMenu.Dispose()
                Dim ContextMenuStrip1 As New ContextMenuStrip
                m_RowMenu = ContextMenuStrip1
                ContextMenuStrip1.Items.Add("View Report")
                ContextMenuStrip1.Items.Add("UnPost From G/L")
                ContextMenuStrip1.Show(C1FlexGridActivities, New Point(e.X, e.Y))

                ' Handlers are attached after Show because Show returns at once and the items are
                ' only clicked later.
                AddHandler ContextMenuStrip1.Items(0).Click, AddressOf Call_ViewReport
                AddHandler ContextMenuStrip1.Items(1).Click, AddressOf Call_UnpostEntry
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the report for the selected posting without changing any data.
    ''' </summary>
    Private Sub Call_ViewReport(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strID As String = String.Empty
        strID = C1FlexGridActivities.GetDataDisplay(C1FlexGridActivities.Row, 1)

        If strID.Length > 0 Then
            Call PrintReport(strID)
        End If
    End Sub

    Private Sub Call_UnpostEntry(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strID As String = String.Empty
        Try
            strID = C1FlexGridActivities.GetDataDisplay(C1FlexGridActivities.Row, 1)

            If strID.Length > 0 Then
                Dim msg As String = Nothing
                Dim myDialogResult As New DialogResult
                msg = "Do you want to UnPost From GL ?"

                myDialogResult = MessageBox.Show(msg, g_MSGText, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)

                If myDialogResult <> DialogResult.OK Then Exit Sub

                Call PrintReport(strID)
                Call UnPostFromGL(strID)
                RetrieveInfomation()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PrintReport(ByVal strID As String)
        Try
            Dim myDialog As PR_ReportC1PrintDocument
            Dim strReportParams As String = String.Empty
            myDialog = New PR_ReportC1PrintDocument
            ' The report dialog takes its input from these globals. For Id 15, the parameter
            ' string becomes "15*69".
            g_ReportIndex = 69

            strReportParams = strID & "*69"
            g_strReportParameters = strReportParams

            ' The dialog's result changes nothing; the dialog is disposed whether or not it
            ' returns OK.
            If myDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then

            End If
            myDialog.Dispose()

        Catch ex As Exception
            MsgBox("Unable to View Printing Report!" & Chr(10) & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    Private Sub UnPostFromGL(ByVal strID As String)
        Try
            Using pr_Context As New MyDatabaseContext(g_strConnectionString)
                ' Four separate commands run in order: first the posting header, then the child
                ' tables keyed by PostToGLId. CLng throws on a non-numeric Id, and any exception
                ' stops the remaining commands and is shown by the Catch.
                pr_Context.ExecuteCommand("UPDATE dbo.Main_PostToGL SET UnPostGL = 1 WHERE Id = {0}", CLng(strID))
                pr_Context.ExecuteCommand("UPDATE dbo.Main_Allocations SET UnPostGL = 1 WHERE PostToGLId = {0}", CLng(strID))
                pr_Context.ExecuteCommand("UPDATE dbo.Main_ARPosting SET UnPostGL = 1 WHERE PostToGLId = {0}", CLng(strID))
                pr_Context.ExecuteCommand("UPDATE dbo.Main_APPosting SET UnPostGL = 1 WHERE PostToGLId = {0}", CLng(strID))
            End Using
        Catch ex As Exception
            AMEMessageBoxShow(0, ex.Message)
        End Try
    End Sub
End Class
