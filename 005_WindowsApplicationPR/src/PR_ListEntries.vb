' A payroll check list form that fills C1FlexGrid1 with checks matching a date range, an employee
' chosen in C1FlexGrid6, and state, department, pay type and employee-type combo filters.
' RetrieveCheckInfomation is the one refresh path: combo changes, To-date entry and every change,
' delete or void action end by calling it, and it hands the current filter values to
' GetPayrollEntries. Right-clicking a data row builds a fresh context menu whose four items route
' to the change, delete, delete-all and void handlers. Those handlers read the check ID from
' column 1, the name from column 2 and the amount from column 7, then log a history record.
Imports C1.Win.C1FlexGrid

Class PR_ListEntries

    ''' <summary>
    ''' Holds the last context menu built, so it can be disposed before the next right-click
    ''' replaces it.
    ''' </summary>
    Private m_GridMenu As ContextMenuStrip

    Private Sub RetrieveCheckInfomation()
        ' Both dates must parse or nothing happens and the grid keeps its previous rows; the plain
        ' And evaluates both IsDate calls.
        If IsDate(c1DateEdit1.Text) And IsDate(C1DateEdit2.Text) = True Then
            Windows.Forms.Cursor.Current = Cursors.WaitCursor

            Dim strEmployeeName As String = String.Empty
            Dim strCustomerState As String = ComboBox2.SelectedItem.ToString
            Dim strDepartment As String = String.Empty
            ' SelectedValue is converted to Long implicitly, so the department combo's value
            ' member must be numeric.
            Dim lngDeparementId As Long = ComboBox3.SelectedValue
            Dim lngPayType As Long = 0

            ' Pay type stays 0 when no item is selected; otherwise the ID is looked up from the
            ' item's display text.
            If IsNothing(ComboBox4.SelectedItem) = False Then lngPayType = GetPayTypeID(ComboBox4.SelectedItem.ToString)

            Dim StrEmployeeActive As String = String.Empty

            If IsNothing(ComboBox5.SelectedItem) = False Then
                StrEmployeeActive = ComboBox5.SelectedItem.ToString
            End If

            ' Row 0, column 1 of C1FlexGrid6 holds the employee selection; when its display text
            ' is empty, an empty name is passed on.
            If C1FlexGrid6.GetDataDisplay(0, 1).Length <> 0 Then
                strEmployeeName = C1FlexGrid6.GetDataDisplay(0, 1).ToString
            End If

            ' The CDate / ToShortDateString round trip drops the time of day, so a value holding
            ' 14:30 becomes midnight of the same day before filtering.
            GetPayrollEntries(C1FlexGrid1, CDate(CDate(c1DateEdit1.Text).ToShortDateString), CDate(CDate(C1DateEdit2.Text).ToShortDateString), strEmployeeName, strCustomerState, lngDeparementId, lngPayType, StrEmployeeActive)
        End If


    End Sub

    ''' <summary>
    ''' Columns 1 and 2 hold the same employee through two different lookup lists, so an edit in one
    ''' is copied to the other; only an edit outside column 1 triggers the refresh directly.
    ''' </summary>
    Private Sub C1FlexGrid6_CellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid6.CellChanged
        If e.Col = 1 Then
            C1FlexGrid6.Item(0, 2) = C1FlexGrid6.Item(0, 1)
        Else
            C1FlexGrid6.Item(0, 1) = C1FlexGrid6.Item(0, 2)
            RetrieveCheckInfomation()
        End If
    End Sub

    Private Sub PR_ListEntries_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle

        Dim mcDictionary As C1.Win.C1FlexGrid.MultiColumnDictionary

        ' GetEmployeeList works on this header-style source string before MultiColumnDictionary
        ' parses it; column 1's dictionary is built with key column 0 and includes State.
        Dim strSourceString As String = "Code XX~Name x !Position XXx!Paytype xx!Phone xxx!State xxx"
        GetEmployeeList(strSourceString, True)
        mcDictionary = New MultiColumnDictionary(strSourceString, 0, False)
        C1FlexGrid6.Cols(1).DataMap = mcDictionary

        ' The second list omits the State column, passes False instead of True, and is built with
        ' key column 1, so column 2 shows the employee differently from column 1.
        strSourceString = "Code XX~Name x !Position XXx!Paytype xx!Phone xxx"
        GetEmployeeList(strSourceString, False)
        mcDictionary = New MultiColumnDictionary(strSourceString, 1, False)
        C1FlexGrid6.Cols(2).DataMap = mcDictionary

        GetCustomerStatesList(ComboBox2)
        GetDepartmentList(ComboBox3)
        GetPayTypeListForComboBox(ComboBox4)
        GetListEmploeeType(ComboBox5, True)

        ' Setting the index can raise SelectedIndexChanged and so run the refresh, which does
        ' nothing until both dates parse.
        ComboBox2.SelectedIndex = g_intDefaultIndexState_Setup

        ' Only the From date is given a starting value here.
        c1DateEdit1.Value = Date.Today

    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click

        Me.Close()

    End Sub

    Private Sub C1FlexGrid1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FlexGrid1.MouseDown
        ' MouseRow > 0 skips the header row and clicks outside any row, but the menu actions work
        ' on the grid's current Row, not the row under the mouse.
        If C1FlexGrid1.MouseRow > 0 And e.Button = MouseButtons.Right Then
            ' Sets the context menu for the object 
            If m_GridMenu IsNot Nothing Then m_GridMenu.Dispose()
            ' The item order below must match the AddHandler indexes 0 to 3.
            Dim myCMS As New ContextMenuStrip
            m_GridMenu = myCMS
            myCMS.Items.Add("Change")
            myCMS.Items.Add("Delete")
            myCMS.Items.Add("Delete All Rows in Grid")
            myCMS.Items.Add("Void")
            myCMS.Show(C1FlexGrid1, New Point(e.X, e.Y))

            ' Sets the method to call if the context menu item is clicked 
            AddHandler myCMS.Items(0).Click, AddressOf ActChange_Click
            AddHandler myCMS.Items(1).Click, AddressOf ActDelete_Click
            AddHandler myCMS.Items(2).Click, AddressOf ActDeleteAll_Click
            AddHandler myCMS.Items(3).Click, AddressOf ActVoid_Click

        End If
    End Sub

    Private Sub ActDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strDeleteQuestion As String = Nothing
        Dim result As DialogResult
        strDeleteQuestion = "Are you sure you want to delete  ?" & vbCrLf & vbCrLf & "Deleting this log may take a few minutes, please wait patiently during the deleting process. "
        ' Two OK confirmations are needed; Cancel at either step leaves the check untouched.
        result = MessageBox.Show(strDeleteQuestion, g_MSGText, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If result <> DialogResult.OK Then
            Exit Sub
        End If
        strDeleteQuestion = "Warning !!! " & vbCrLf & vbCrLf & "Are you sure you want to delete this Check ?"
        result = MessageBox.Show(strDeleteQuestion, g_MSGText, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If result = DialogResult.OK Then


            ' The ID is kept as display text and converted with CType to Long only for the history
            ' call, so column 1 must hold a numeric ID.
            Dim intID As String = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 1).ToString
            DeleteCheckInfo(intID)

            ' Column 7 supplies the check amount for the history entry and must convert to
            ' Decimal.
            UpdateHistoryInformation("Payroll", "Delete Check", CType(intID, Long), C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 2).ToString, CType(C1FlexGrid1.Item(C1FlexGrid1.Row, 7), Decimal))

            RetrieveCheckInfomation()

        End If


    End Sub

    Private Sub ActDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strDeleteQuestion As String = Nothing
        Dim result As DialogResult
        strDeleteQuestion = "Warning" & vbCrLf & vbCrLf & "Are you sure you want to delete All Payroll Checks ?" & vbCrLf & vbCrLf & "Deleting this log may take a few minutes, please wait patiently during the deleting process. "
        result = MessageBox.Show(strDeleteQuestion, g_MSGText, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If result <> DialogResult.OK Then
            Exit Sub
        End If
        strDeleteQuestion = "Warning !!! " & vbCrLf & vbCrLf & "Are you sure you want to delete All Payroll Check ?"
        result = MessageBox.Show(strDeleteQuestion, g_MSGText, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If result = DialogResult.OK Then

            Windows.Forms.Cursor.Current = Cursors.WaitCursor


            ' Starts at 1 to skip the header row; the grid is reloaded only after the loop, so row
            ' indexes stay aligned with the checks being deleted.
            For i As Integer = 1 To C1FlexGrid1.Rows.Count - 1

                ' Only visible rows are deleted, so rows hidden in the grid are kept.
                If C1FlexGrid1.Rows(i).Visible Then
                    Dim intID As String = C1FlexGrid1.GetDataDisplay(i, 1).ToString
                    DeleteCheckInfo(intID)
                    UpdateHistoryInformation("Payroll", "Delete Check", CType(intID, Long), C1FlexGrid1.GetDataDisplay(i, 2).ToString, CType(C1FlexGrid1.Item(i, 7), Decimal))
                End If

            Next

            RetrieveCheckInfomation()

        End If
    End Sub

    Private Sub ActChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Dim strID As String = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 1).ToString
        ' Column 5 equal to "ATF" gives False and opens the ATF view form; any other value gives
        ' True and opens the edit form.
        Dim blnFlag As Boolean = IIf(C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 5).ToString = "ATF", False, True)

        OpenATFCheck(strID, blnFlag)

    End Sub

    Private Sub OpenATFCheck(ByVal id As String, ByVal blnFlag As Boolean)
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Each dialog is disposed by Using, and the list is refreshed only when that dialog
        ' returns OK.
        If blnFlag Then
            Using newForm As PR_EditCheck = New PR_EditCheck
            newForm.g_EntriesID = id
            If newForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                RetrieveCheckInfomation()
            End If
            End Using
        Else

            Using newForm As PR_ATFEntriesNew = New PR_ATFEntriesNew
            ' The ATF form is reused here with a viewing title.
            newForm.Text = "View ATF Check"
            newForm.g_EntriesID = id

            If newForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                RetrieveCheckInfomation()
            End If
            End Using
        End If

    End Sub

    Private Sub ActVoid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strDeleteQuestion As String = Nothing
        Dim result As DialogResult
        strDeleteQuestion = "Warning !!! " & vbCrLf & vbCrLf & "Are you sure you want to void this Check ?"
        result = MessageBox.Show(strDeleteQuestion, g_MSGText, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If result <> DialogResult.OK Then
            Exit Sub
        End If
        strDeleteQuestion = "Warning !!! " & vbCrLf & vbCrLf & "Void Check action can not be undone. " & vbCrLf & vbCrLf & "Are you sure you want to void this Check ?"
        result = MessageBox.Show(strDeleteQuestion, g_MSGText, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If result = DialogResult.OK Then
            Dim intID As String = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 1).ToString
            ' Same two-step confirmation as delete; the second prompt says voiding cannot be
            ' undone.
            VoidCheckInfo(intID)
            UpdateHistoryInformation("Payroll", "Void Check", CType(intID, Long), C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 2).ToString, CType(C1FlexGrid1.Item(C1FlexGrid1.Row, 7), Decimal))
            RetrieveCheckInfomation()
        End If
    End Sub

    Private Sub c1DateEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        ' Enter arrives as a carriage return (13), which matches Keys.Enter; a valid date tabs on,
        ' an unparseable one is cleared.
        If Asc(e.KeyChar) = Keys.Enter Then
            If IsDate(c1DateEdit1.Text) Then
                SendKeys.Send("{TAB}")
            Else
                c1DateEdit1.Clear()
            End If
        End If
    End Sub

    Private Sub C1DateEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            If IsDate(C1DateEdit2.Text) Then
                ' When From is invalid or later than To, To is overwritten with From, giving a
                ' one-day range before the refresh.
                If IsDate(c1DateEdit1.Text) AndAlso CDate(c1DateEdit1.Text) <= CDate(C1DateEdit2.Text) Then
                    SendKeys.Send("{TAB}")
                    RetrieveCheckInfomation()
                Else
                    C1DateEdit2.Text = c1DateEdit1.Text
                    SendKeys.Send("{TAB}")
                    RetrieveCheckInfomation()
                End If
            Else

                C1DateEdit2.Clear()
            End If


        End If
    End Sub

    Private Sub ActPrintReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrintReport.Click
        ' The report opens only after both dates pass ValidateEntries.
        If ValidateEntries() Then
            Try
                Using newForm As PR_ReportC1PrintDocument = New PR_ReportC1PrintDocument
                ' Globals are set before ShowDialog so the report form can read the index and the
                ' date-range text; the grid itself is handed over through fgTemp1.
                g_ReportIndex = 5
                newForm.fgTemp1 = C1FlexGrid1
                ' The two date values are joined with " -" into the parameter text shown with the
                ' report.
                g_strReportParameters = CStr(c1DateEdit1.Value & " -" & C1DateEdit2.Value)
                If newForm.ShowDialog() = Windows.Forms.DialogResult.OK Then


                End If
                End Using
            Catch ex As Exception
                MsgBox("Open Document Error. " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Checks run in order, From format, To format, then CheckExpiryDate on each; the first failure
    ''' shows its message and returns False.
    ''' </summary>
    Private Function ValidateEntries() As Boolean
        If IsDate(c1DateEdit1.Text) = False Then
            AMEMessageBoxShow(0, "Enter Valid From Check Date")
            Return False
        End If

        If IsDate(C1DateEdit2.Text) = False Then
            AMEMessageBoxShow(0, "Enter Valid To Check Date")
            Return False
        End If
        If CheckExpiryDate(c1DateEdit1.Text) = False Then
            AMEMessageBoxShow(0, "Entries Date")
            Return False

        End If


        If CheckExpiryDate(C1DateEdit2.Text) = False Then
            AMEMessageBoxShow(0, "Entries Date")
            Return False
        End If

        Return True


    End Function

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        RetrieveCheckInfomation()
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        RetrieveCheckInfomation()
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        RetrieveCheckInfomation()
    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        RetrieveCheckInfomation()
    End Sub

    Private Sub C1FlexGrid1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1FlexGrid1.DoubleClick
        Dim strID As String = C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 1).ToString
        ' Same routing as ActChange_Click, but the list is reloaded again afterward even when the
        ' dialog was cancelled.
        Dim blnFlag As Boolean = IIf(C1FlexGrid1.GetDataDisplay(C1FlexGrid1.Row, 5).ToString = "ATF", False, True)

        OpenATFCheck(strID, blnFlag)
        RetrieveCheckInfomation()




    End Sub

    Private Sub c1DateEdit1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1DateEdit1.Leave
        If IsDate(c1DateEdit1.Text) Then
            ' The result of this call selects no action; only its own effects on the From date
            ' matter here.
            If NewValidationPayrollDate(c1DateEdit1) Then
            End If
        End If
    End Sub

    Private Sub C1DateEdit2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1DateEdit2.Leave
        If IsDate(C1DateEdit2.Text) Then
            ' When validation fails, To is reset to From without a refresh; when it passes, the
            ' grid reloads.
            If NewValidationPayrollDate(c1DateEdit1, C1DateEdit2, True) Then
                RetrieveCheckInfomation()
            Else
                C1DateEdit2.Text = c1DateEdit1.Text
            End If
        Else
            ' An unparseable To is replaced with From before refreshing; if From is also invalid,
            ' the refresh does nothing.
            C1DateEdit2.Text = c1DateEdit1.Text
            RetrieveCheckInfomation()
        End If
    End Sub

End Class
