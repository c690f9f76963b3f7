''' <summary>
''' Lets the user pick a date range and optionally one record from the apvendor table, lists the
''' matching time card entries in C1FlexGrid2 with totals, and launches a printed report. Load fills
''' lookup maps for columns 1 and 2 of C1FlexGrid1. A change in either column copies the value to
''' the other and reloads the entries through RetrieveTimeCardInfomation; pressing Enter in a date
''' box with both dates valid also reloads. A right-click menu on the entry grid opens edit or
''' delete for the current row, and both paths reload the grid afterwards. ActOk stores the report
''' index and parameters in globals, which the print document reads when it is shown.
''' </summary>
Class PR_TimecardReport
    Dim blnFlagShowEmployeeInfo As Boolean = True
    ''' <summary>
    ''' Holds the menu built on the latest right-click, so it can be disposed when the next one is
    ''' built or when the form closes.
    ''' </summary>
    Dim mnuLastContextMenu As ContextMenuStrip

    Private Sub PR_TimecardReport_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If mnuLastContextMenu IsNot Nothing Then mnuLastContextMenu.Dispose()
    End Sub

    Private Sub ActCancel_Click(sender As System.Object, e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub PR_TimecardReport_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        VisualStyle = g_ProgramVisualStyle
        c1DateEdit1.Value = Date.Today
        Dim strList As String
        Dim dictionaryMulti As C1.Win.C1FlexGrid.MultiColumnDictionary

        ' Both lookups read the same three columns in a different order, so column 1 lists name
        ' before account number and column 2 the reverse; the key column argument is 0 for the
        ' first map and 1 for the second.
        strList = "SELECT vendorid,vendorname,accountno FROM apvendor "
        GetEmployeeList(strList, True)
        dictionaryMulti = New C1.Win.C1FlexGrid.MultiColumnDictionary(strList, 0, False)
        C1FlexGrid1.Cols(1).DataMap = dictionaryMulti
        strList = "SELECT vendorid,accountno,vendorname FROM apvendor "
        GetEmployeeList(strList, False)
        dictionaryMulti = New C1.Win.C1FlexGrid.MultiColumnDictionary(strList, 1, False)
        C1FlexGrid1.Cols(2).DataMap = dictionaryMulti
    End Sub

    Private Sub C1FlexGrid1_CellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid1.CellChanged
        ' Copying the raw value between columns 1 and 2 keeps both lookups pointing at the same
        ' record, whichever one the user edited.
        If e.Col = 1 Then
            blnFlagShowEmployeeInfo = True
            C1FlexGrid1.Item(0, 2) = C1FlexGrid1.Item(0, 1)
        Else
            C1FlexGrid1.Item(0, 1) = C1FlexGrid1.Item(0, 2)

        End If
        RetrieveTimeCardInfomation()
        Return
    End Sub
    ''' <summary>
    ''' Applies the same sync as soon as the dropdown closes; the reload is left to CellChanged.
    ''' </summary>
    Private Sub C1FlexGrid1_ComboCloseUp(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid1.ComboCloseUp
        If e.Col = 1 Then
            C1FlexGrid1.Item(0, 2) = C1FlexGrid1.Item(0, 1)
        Else
            C1FlexGrid1.Item(0, 1) = C1FlexGrid1.Item(0, 2)
        End If
        Return
    End Sub
    ''' <summary>
    ''' Checks only that each date text parses; whether start falls before end is handled in
    ''' C1DateEdit2_KeyPress.
    ''' </summary>
    Private Function ValidateEntries() As Boolean

        If Not IsDate(c1DateEdit1.Text) Then
            AMEMessageBoxShow(7, "Invalid Starting date")
            Return False
        End If
        If Not IsDate(C1DateEdit2.Text) Then
            AMEMessageBoxShow(8, "Invalid Ending date")
            Return False
        End If
        Return True
    End Function

    Private Sub RetrieveTimeCardInfomation()
        ' The three totals are handed to GetTimeCardInfomation and then shown in hours and minutes
        ' below.
        Dim intTotalRegularHours As Integer = 0
        Dim intVacationHours As Integer = 0
        Dim intSickHours As Integer = 0

        ' An empty display text means no record is selected, so 0 is passed as the id.
        If C1FlexGrid1.GetDataDisplay(0, 1).Length = 0 Then
            GetTimeCardInfomation(C1FlexGrid2, c1DateEdit1.Text, C1DateEdit2.Text, intTotalRegularHours, intVacationHours, intSickHours, 0)
        Else
            ' The cell value is split on tab characters, and its first field is resolved to an id
            ' through GetEmployeeID.
            Dim arr As String() = C1FlexGrid1.Item(0, 1).ToString.Split(Chr(9))
            Dim iEmployeeID As Long = GetEmployeeID(arr(0).ToString())
            GetTimeCardInfomation(C1FlexGrid2, c1DateEdit1.Text, C1DateEdit2.Text, intTotalRegularHours, intVacationHours, intSickHours, iEmployeeID)
        End If
        ' Integer division and Mod split a minute count, so 150 is shown as "2 Hour(s) 30".
        TextBox1.Text = (intTotalRegularHours \ 60).ToString & " Hour(s) " & (intTotalRegularHours Mod 60).ToString
        TextBox2.Text = (intVacationHours \ 60).ToString & " Hour(s) " & (intVacationHours Mod 60).ToString
        TextBox3.Text = (intSickHours \ 60).ToString & " Hour(s) " & (intSickHours Mod 60).ToString
        ' Owner draw must be on, or C1FlexGrid2_OwnerDrawCell never runs to number the rows.
        C1FlexGrid2.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        C1FlexGrid2.AutoSizeCols()
    End Sub

    Private Sub ActOk_Click(sender As System.Object, e As System.EventArgs) Handles ActOk.Click
        Try
            Dim sParameters As String = String.Empty
            If Not ValidateEntries() Then Return
            Dim oPRReport As PR_ReportC1PrintDocument
            oPRReport = New PR_ReportC1PrintDocument

            ' RadioButton1 picks report 87, which gets only "start,end"; otherwise report 88 gets
            ' a third field, either "ALL" or the record id.
            If RadioButton1.Checked = True Then
                sParameters = c1DateEdit1.Text + "," + C1DateEdit2.Text

                g_ReportIndex = 87
            Else
                If IsNothing(C1FlexGrid1.Item(0, 1)) Then
                    sParameters = c1DateEdit1.Text + "," + C1DateEdit2.Text + ",ALL"
                Else
                    Dim arr As String() = C1FlexGrid1.Item(0, 1).ToString.Split(Chr(9))

                    sParameters = c1DateEdit1.Text & "," & C1DateEdit2.Text & "," & GetEmployeeID(arr(0))
                End If
                g_ReportIndex = 88
            End If

            ' The print document reads these globals, so they must be set before ShowDialog.
            g_strReportParameters = sParameters


            If oPRReport.ShowDialog() = DialogResult.OK Then

            End If
            oPRReport.Dispose()

        Catch ex As Exception
            MsgBox("PR TimeCard Report" + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub
    ''' <summary>
    ''' Only column 2 of the entry grid can be edited; every other column cancels the edit.
    ''' </summary>
    Private Sub C1FlexGrid2_BeforeEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid2.BeforeEdit
        Select Case e.Col
            Case 2
            Case Else
                e.Cancel = True
        End Select
    End Sub

    Private Sub C1FlexGrid2_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles C1FlexGrid2.OwnerDrawCell
        ' Writes a 1-based row number into the last fixed column, so the first data row shows 1
        ' however many rows are fixed.
        If e.Row >= C1FlexGrid2.Rows.Fixed And e.Col = C1FlexGrid2.Cols.Fixed - 1 Then
            Dim i As Integer
            i = e.Row - C1FlexGrid2.Rows.Fixed + 1
            e.Text = i.ToString()
        End If
    End Sub
    Private Sub C1FlexGrid2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles C1FlexGrid2.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Each right-click builds a new menu, so the previous one is disposed first.
            If mnuLastContextMenu IsNot Nothing Then mnuLastContextMenu.Dispose()
            Dim mnuContextMenu As New ContextMenuStrip
            mnuLastContextMenu = mnuContextMenu
            mnuContextMenu.Items.Add("Edit Time Entries")
            mnuContextMenu.Items.Add("Delete Time Entries")
            mnuContextMenu.Show(C1FlexGrid2, New Point(e.X, e.Y))
            ' The handlers act on C1FlexGrid2.Row, the current row, not on the cell under the
            ' pointer.
            AddHandler mnuContextMenu.Items(0).Click, AddressOf EditTimeEntries
            AddHandler mnuContextMenu.Items(1).Click, AddressOf DeleteTimeEntries
        End If
        Return
    End Sub
    Private Sub EditTimeEntries(ByVal sender As Object, ByVal e As EventArgs)
        Dim lngEntriesID As Long = 0
        Try
            ' Column 1 holds the entry id. A non-numeric value makes CLng throw, which is caught
            ' without a message, and Finally still reloads the grid.
            lngEntriesID = CLng(C1FlexGrid2.GetDataDisplay(C1FlexGrid2.Row, 1))
            If lngEntriesID > 0 Then
                Dim f1 As PR_TimecardActivities = New PR_TimecardActivities

                f1.g_EntriesID = lngEntriesID
                f1.Text = "Time card maintenance - Edit Entries"
                If f1.ShowDialog() = DialogResult.OK Then
                End If
                f1.Dispose()
            End If
        Catch ex As Exception

        Finally
            RetrieveTimeCardInfomation()
        End Try


    End Sub

    Private Sub DeleteTimeEntries(ByVal sender As Object, ByVal e As EventArgs)
        Dim lngEntriesID As Long = 0
        Try


            ' A zero or negative id skips the whole delete path.
            lngEntriesID = CLng(C1FlexGrid2.GetDataDisplay(C1FlexGrid2.Row, 1))
            If lngEntriesID > 0 Then
                Dim f As New ErrorForm
                f.g_blnFlagYes = True
                ' The first prompt's wording depends on the boolean in column 14; in both cases a
                ' Yes leads to a second confirmation.
                If CBool(C1FlexGrid2.GetDataDisplay(C1FlexGrid2.Row, 14)) Then

                    f.g_strTextMSG = "Time Entries has corresponding payment, Deleting will cause payroll transactio mismatch, Cant Delete! "


                Else
                    f.g_strTextMSG = "Are you sure you want to delete this Time Entries?"
                End If
                If f.ShowDialog() = DialogResult.Yes Then
                    Dim f1 As New ErrorForm
                    f1.g_strTextMSG = "This action cannot be recovered. Continue delete this record?"
                    f1.g_blnFlagYes = True
                    ' The entry is deleted only after two Yes answers, and the grid is reloaded
                    ' only when a delete took place.
                    If f1.ShowDialog() = DialogResult.Yes Then
                        DeleteTimeCardInfomation(lngEntriesID)
                        RetrieveTimeCardInfomation()
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox("PR TimeCard Report" + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try


    End Sub

    Private Sub c1DateEdit1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        ' Enter on the start date moves focus on when the text parses and clears the box when it
        ' doesn't; the list reloads only if both dates then parse.
        If Asc(e.KeyChar) = Keys.Enter Then
            If IsDate(c1DateEdit1.Text) Then
                SendKeys.Send("{TAB}")
            Else
                c1DateEdit1.Clear()
            End If
            If (IsDate(c1DateEdit1.Text) AndAlso IsDate(C1DateEdit2.Text)) Then
                RetrieveTimeCardInfomation()
            End If
        End If
    End Sub

    Private Sub C1DateEdit2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            If IsDate(C1DateEdit2.Text) Then
                ' An end date earlier than the start date is replaced by the start date and
                ' selected for retyping, while a valid order or an unparseable start date moves
                ' focus on.
                If Not IsDate(c1DateEdit1.Text) OrElse CDate(c1DateEdit1.Text) <= CDate(C1DateEdit2.Text) Then
                    SendKeys.Send("{TAB}")
                Else
                    C1DateEdit2.Text = c1DateEdit1.Text
                    SendKeys.Send("{Home}+{End}")
                End If
            Else
                C1DateEdit2.Clear()
            End If

            If (IsDate(c1DateEdit1.Text) AndAlso IsDate(C1DateEdit2.Text)) Then
                RetrieveTimeCardInfomation()
            End If
        End If

    End Sub

    Private Sub PR_TimecardReport_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Turns Enter pressed on the form into Tab, moving focus to the next control.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub c1DateEdit1_Leave(sender As Object, e As System.EventArgs) Handles c1DateEdit1.Leave
        If NewValidationPayrollDate(c1DateEdit1) Then

        End If
    End Sub

    Private Sub C1DateEdit2_Leave(sender As Object, e As System.EventArgs) Handles C1DateEdit2.Leave
        ' The end date check also passes the start date edit and False, unlike the single-argument
        ' call made for the start date.
        If NewValidationPayrollDate(c1DateEdit1, C1DateEdit2, False) Then

        End If
    End Sub
End Class
