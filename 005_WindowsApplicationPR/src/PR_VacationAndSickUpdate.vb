
''' <summary>
''' Lets a user view and edit the vacation or sick balances of employees who have no termination
''' date, and then write those balances back to PR_VacationAndSick. ComboBox1 picks the accrue type
''' (index 0, 1 or any other give type 0, 1 or 2) and RadioButton1 picks vacation records over sick
''' ones. Changing either one reloads the grid through RetrieveEmployeeInformation, which clears it
''' and calls one of three loaders, each setting its own column count and captions. The grid layout
''' ties loading to saving: column 1 holds the hidden employee Id, and columns 4 upward hold Value1,
''' Value2 and so on in the order the save step reads them back. Balances are stored as minutes and
''' shown as hours text; AfterEdit normalizes typed hours, and BalanceMinutes turns cells back into
''' minutes after two confirmations.
''' </summary>
Friend Class PR_VacationAndSickUpdate

    Private Sub ActCancel_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills ComboBox1 and selects its first item. Setting SelectedIndex raises
    ''' SelectedIndexChanged when the index changes, and that event is what loads the grid the first
    ''' time. An empty list would make this assignment throw ArgumentOutOfRangeException, so
    ''' GetVacationAndSickTypeList must add at least one item.
    ''' </summary>
    Private Sub PR_VacationAndSickSetup_Load(sender As Object, e As EventArgs) Handles Me.Load
        VisualStyle = g_ProgramVisualStyle
        Dim cmbTemp As ComboBox = ComboBox1
        GetVacationAndSickTypeList(cmbTemp)
        ComboBox1 = cmbTemp
        ComboBox1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Rebuilds the grid for the current ComboBox1 and RadioButton1 choice. Clearing the grid and
    ''' cutting it to one row leaves only the header row, so each loader appends its data rows
    ''' starting at row 1.
    ''' </summary>
    Private Sub RetrieveEmployeeInformation()
        Cursor.Current = Cursors.WaitCursor
        C1FlexGrid1.Clear()
        C1FlexGrid1.Rows.Count = 1
        Select Case ComboBox1.SelectedIndex
            Case 0 : RetriveAccrueByPayPeriod()
            Case 1 : RetriveAccrueByHoursWorked()
            Case Else : RetriveAllotmentMethod()
        End Select
        Cursor = Cursors.Default
        ' Sizing runs after the loader has filled the cells and captions. OwnerDraw switches on
        ' C1FlexGrid1_OwnerDrawCell, which writes the row numbers.
        C1FlexGrid1.AutoSizeCols()
        C1FlexGrid1.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
    End Sub

    ''' <summary>
    ''' Loads the records for accrue type 0. With RadioButton1 checked it takes vacation records
    ''' (VacationTime true) filtered on VacationAccrueType; otherwise it takes sick records filtered
    ''' on SickAccrueType. In both cases only employees with no DateOfTermination are kept, sorted
    ''' by last name and then first name. Nine columns hold the hidden Id, the name, the code and
    ''' Value1 to Value5 in columns 4 to 8.
    ''' </summary>
    Private Sub RetriveAccrueByPayPeriod()
        Try
            ' Tracking is off because this context only reads; the save step opens its own
            ' context.
            Dim pMyDatabase As New MyDatabaseContext(g_strConnectionString) With {.ObjectTrackingEnabled = False}
            Dim lngCounter As Integer = 0
            C1FlexGrid1.Cols.Count = 9
            ' Declared as Object so that the anonymous-type list from either branch fits. The
            ' Count and member reads below are therefore late-bound, which needs Option Strict
            ' Off.
            Dim dataItems As Object
            If RadioButton1.Checked Then
                dataItems = (From pEmpInfo In pMyDatabase.PR_VacationAndSick.Where(Function(f) f.PR_EmployeeInfo.DateOfTermination Is Nothing And f.VacationTime And f.PR_EmployeeInfo.VacationAccrueType.Equals(0))
                             Order By pEmpInfo.PR_EmployeeInfo.LName, pEmpInfo.PR_EmployeeInfo.FName
                             Select New With {.EmployeeID = pEmpInfo.PR_EmployeeInfo.Id, .EmployeeName = (pEmpInfo.PR_EmployeeInfo.LName & ", " & pEmpInfo.PR_EmployeeInfo.FName), .EmployeeCode = pEmpInfo.PR_EmployeeInfo.EmpID, pEmpInfo.Value1, pEmpInfo.Value2, pEmpInfo.Value3, pEmpInfo.Value4, pEmpInfo.Value5}).ToList
            Else
                dataItems = (From pEmpInfo In pMyDatabase.PR_VacationAndSick.Where(Function(f) f.PR_EmployeeInfo.DateOfTermination Is Nothing And Not (f.VacationTime) And f.PR_EmployeeInfo.SickAccrueType.Equals(0))
                             Order By pEmpInfo.PR_EmployeeInfo.LName, pEmpInfo.PR_EmployeeInfo.FName
                             Select New With {.EmployeeID = pEmpInfo.PR_EmployeeInfo.Id, .EmployeeName = (pEmpInfo.PR_EmployeeInfo.LName & ", " & pEmpInfo.PR_EmployeeInfo.FName), .EmployeeCode = pEmpInfo.PR_EmployeeInfo.EmpID, pEmpInfo.Value1, pEmpInfo.Value2, pEmpInfo.Value3, pEmpInfo.Value4, pEmpInfo.Value5}).ToList
            End If
            If dataItems.Count > 0 Then
                For Each objData In dataItems
                    C1FlexGrid1.Rows.Add()
                    lngCounter = C1FlexGrid1.Rows.Count - 1
                    C1FlexGrid1(lngCounter, 1) = objData.EmployeeID
                    C1FlexGrid1(lngCounter, 2) = objData.EmployeeName
                    C1FlexGrid1(lngCounter, 3) = objData.EmployeeCode
                    ' A zero balance leaves the cell blank. For example, Value1 = 0 shows nothing,
                    ' and on save BalanceMinutes reads that blank back as 0.
                    If Val(objData.Value1) <> 0 Then C1FlexGrid1(lngCounter, 4) = ConvertMinutesToHours(objData.Value1, False)
                    If Val(objData.Value2) <> 0 Then C1FlexGrid1(lngCounter, 5) = ConvertMinutesToHours(objData.Value2, False)
                    If Val(objData.Value3) <> 0 Then C1FlexGrid1(lngCounter, 6) = ConvertMinutesToHours(objData.Value3, False)
                    If Val(objData.Value4) <> 0 Then C1FlexGrid1(lngCounter, 7) = ConvertMinutesToHours(objData.Value4, False)
                    If Val(objData.Value5) <> 0 Then C1FlexGrid1(lngCounter, 8) = ConvertMinutesToHours(objData.Value5, False)
                Next
            End If
            C1FlexGrid1.Cols(1).Caption = "EMPLOYEE ID"
            ' Column 1 holds the PR_EmployeeInfo Id. It is hidden, but
            ' ProcessVacationAndSickUpdate reads it as the key matched against EmpID.
            C1FlexGrid1.Cols(1).Visible = False
            C1FlexGrid1.Cols(2).Caption = "Name"
            C1FlexGrid1.Cols(3).Caption = "Employee ID"
            C1FlexGrid1.Cols(4).Caption = "Earned"
            C1FlexGrid1.Cols(5).Caption = "Carry (From Earned)"
            C1FlexGrid1.Cols(6).Caption = "Terminated (Paid)"
            C1FlexGrid1.Cols(7).Caption = "Code 1"
            C1FlexGrid1.Cols(8).Caption = "Code 2"

        Catch ex As Exception
            MsgBox("Error saving data to database...." & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the records for accrue type 1, with the same vacation or sick choice, termination
    ''' filter and sort as RetriveAccrueByPayPeriod. Ten columns carry Value1 to Value6 in columns 4
    ''' to 9, matching the Value6 that the save step writes only for index 1.
    ''' </summary>
    Private Sub RetriveAccrueByHoursWorked()
        Try
            Dim pMyDatabase As New MyDatabaseContext(g_strConnectionString) With {.ObjectTrackingEnabled = False}
            Dim lngCounter As Integer = 0
            C1FlexGrid1.Cols.Count = 10
            Dim dataItems As Object
            If RadioButton1.Checked Then
                dataItems = (From pEmpInfo In pMyDatabase.PR_VacationAndSick.Where(Function(f) f.PR_EmployeeInfo.DateOfTermination Is Nothing And f.VacationTime And f.PR_EmployeeInfo.VacationAccrueType.Equals(1))
                             Order By pEmpInfo.PR_EmployeeInfo.LName, pEmpInfo.PR_EmployeeInfo.FName
                             Select New With {.EmployeeID = pEmpInfo.PR_EmployeeInfo.Id, .EmployeeName = (pEmpInfo.PR_EmployeeInfo.LName & ", " & pEmpInfo.PR_EmployeeInfo.FName), .EmployeeCode = pEmpInfo.PR_EmployeeInfo.EmpID, pEmpInfo.Value1, pEmpInfo.Value2, pEmpInfo.Value3, pEmpInfo.Value4, pEmpInfo.Value5, pEmpInfo.Value6}).ToList
            Else
                dataItems = (From pEmpInfo In pMyDatabase.PR_VacationAndSick.Where(Function(f) f.PR_EmployeeInfo.DateOfTermination Is Nothing And Not (f.VacationTime) And f.PR_EmployeeInfo.SickAccrueType.Equals(1))
                             Order By pEmpInfo.PR_EmployeeInfo.LName, pEmpInfo.PR_EmployeeInfo.FName
                             Select New With {.EmployeeID = pEmpInfo.PR_EmployeeInfo.Id, .EmployeeName = (pEmpInfo.PR_EmployeeInfo.LName & ", " & pEmpInfo.PR_EmployeeInfo.FName), .EmployeeCode = pEmpInfo.PR_EmployeeInfo.EmpID, pEmpInfo.Value1, pEmpInfo.Value2, pEmpInfo.Value3, pEmpInfo.Value4, pEmpInfo.Value5, pEmpInfo.Value6}).ToList
            End If
            If dataItems.Count > 0 Then
                For Each objData In dataItems
                    C1FlexGrid1.Rows.Add()
                    lngCounter = C1FlexGrid1.Rows.Count - 1
                    C1FlexGrid1(lngCounter, 1) = objData.EmployeeID
                    C1FlexGrid1(lngCounter, 2) = objData.EmployeeName
                    C1FlexGrid1(lngCounter, 3) = objData.EmployeeCode
                    ' Unlike the other two loaders, this one converts and writes every value, even
                    ' when it is zero.
                    C1FlexGrid1(lngCounter, 4) = ConvertMinutesToHours(objData.Value1, False)
                    C1FlexGrid1(lngCounter, 5) = ConvertMinutesToHours(objData.Value2, False)
                    C1FlexGrid1(lngCounter, 6) = ConvertMinutesToHours(objData.Value3, False)
                    C1FlexGrid1(lngCounter, 7) = ConvertMinutesToHours(objData.Value4, False)
                    C1FlexGrid1(lngCounter, 8) = ConvertMinutesToHours(objData.Value5, False)
                    C1FlexGrid1(lngCounter, 9) = ConvertMinutesToHours(objData.Value6, False)
                Next
            End If
            C1FlexGrid1.Cols(1).Caption = "EMPLOYEE ID"
            C1FlexGrid1.Cols(1).Visible = False
            C1FlexGrid1.Cols(2).Caption = "Name"
            C1FlexGrid1.Cols(3).Caption = "Employee ID"
            C1FlexGrid1.Cols(4).Caption = "Earned"
            C1FlexGrid1.Cols(5).Caption = "Carry Over"
            C1FlexGrid1.Cols(6).Caption = "Carry (From Earned)"
            C1FlexGrid1.Cols(7).Caption = "Carried Over From Prior Year"
            C1FlexGrid1.Cols(8).Caption = "Terminated (Paid)"
            C1FlexGrid1.Cols(9).Caption = "PL Terminated"
        Catch ex As Exception
            MsgBox("Error saving data to database...." & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the records for accrue type 2 with the same filters and sort. Only Value1 and Value2
    ''' are shown, in columns 4 and 5; on save, Value3 to Value5 of these records are set to 0.
    ''' </summary>
    Private Sub RetriveAllotmentMethod()
        Try
            Dim pMyDatabase As New MyDatabaseContext(g_strConnectionString) With {.ObjectTrackingEnabled = False}
            Dim lngCounter As Integer = 0
            C1FlexGrid1.Cols.Count = 6
            Dim dataItems As Object
            If RadioButton1.Checked Then
                dataItems = (From pEmpInfo In pMyDatabase.PR_VacationAndSick.Where(Function(f) f.PR_EmployeeInfo.DateOfTermination Is Nothing And f.VacationTime And f.PR_EmployeeInfo.VacationAccrueType.Equals(2))
                             Order By pEmpInfo.PR_EmployeeInfo.LName, pEmpInfo.PR_EmployeeInfo.FName
                             Select New With {.EmployeeID = pEmpInfo.PR_EmployeeInfo.Id, .EmployeeName = (pEmpInfo.PR_EmployeeInfo.LName & ", " & pEmpInfo.PR_EmployeeInfo.FName), .EmployeeCode = pEmpInfo.PR_EmployeeInfo.EmpID, pEmpInfo.Value1, pEmpInfo.Value2}).ToList
            Else
                dataItems = (From pEmpInfo In pMyDatabase.PR_VacationAndSick.Where(Function(f) f.PR_EmployeeInfo.DateOfTermination Is Nothing And Not (f.VacationTime) And f.PR_EmployeeInfo.SickAccrueType.Equals(2))
                             Order By pEmpInfo.PR_EmployeeInfo.LName, pEmpInfo.PR_EmployeeInfo.FName
                             Select New With {.EmployeeID = pEmpInfo.PR_EmployeeInfo.Id, .EmployeeName = (pEmpInfo.PR_EmployeeInfo.LName & ", " & pEmpInfo.PR_EmployeeInfo.FName), .EmployeeCode = pEmpInfo.PR_EmployeeInfo.EmpID, pEmpInfo.Value1, pEmpInfo.Value2}).ToList
            End If
            If dataItems.Count > 0 Then
                For Each objData In dataItems
                    C1FlexGrid1.Rows.Add()
                    lngCounter = C1FlexGrid1.Rows.Count - 1
                    C1FlexGrid1(lngCounter, 1) = objData.EmployeeID
                    C1FlexGrid1(lngCounter, 2) = objData.EmployeeName
                    C1FlexGrid1(lngCounter, 3) = objData.EmployeeCode
                    If Val(objData.Value1) <> 0 Then C1FlexGrid1(lngCounter, 4) = ConvertMinutesToHours(objData.Value1, False)
                    If Val(objData.Value2) <> 0 Then C1FlexGrid1(lngCounter, 5) = ConvertMinutesToHours(objData.Value2, False)
                Next
            End If
            C1FlexGrid1.Cols(1).Caption = "EMPLOYEE ID"
            C1FlexGrid1.Cols(1).Visible = False
            C1FlexGrid1.Cols(2).Caption = "Name"
            C1FlexGrid1.Cols(3).Caption = "Employee ID"
            C1FlexGrid1.Cols(4).Caption = "Carry Over From Prior Year"
            C1FlexGrid1.Cols(5).Caption = "Terminated (Paid)"
        Catch ex As Exception
            MsgBox("Error saving data to database...." & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the row number in the last fixed column. With one fixed row and one fixed column, grid
    ''' row 1 is numbered 1 and row 5 is numbered 5, so the numbers count data rows and skip the
    ''' header.
    ''' </summary>
    Private Sub C1FlexGrid1_OwnerDrawCell(sender As Object, e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles C1FlexGrid1.OwnerDrawCell
        If e.Row >= C1FlexGrid1.Rows.Fixed And e.Col = C1FlexGrid1.Cols.Fixed - 1 Then
            Dim lngRowNumber As Integer = e.Row - C1FlexGrid1.Rows.Fixed + 1
            e.Text = lngRowNumber.ToString()
        End If
    End Sub

    ''' <summary>
    ''' Saves only when the grid has at least one data row beyond the header, and only after the
    ''' user answers Yes to two prompts in a row. Any other answer to either prompt leaves the data
    ''' untouched.
    ''' </summary>
    Private Sub ActOk_Click(sender As Object, e As EventArgs) Handles ActOk.Click
        If C1FlexGrid1.Rows.Count > 1 Then
            Dim pMsg As ErrorForm = New ErrorForm With {.g_blnFlagYes = True, .g_strTextMSG = "Are you sure you want to process this update?"}
            If pMsg.ShowDialog = Windows.Forms.DialogResult.Yes Then
                Dim pMsg2 As New ErrorForm With {.g_strTextMSG = "Are you sure?", .g_blnFlagYes = True}
                If pMsg2.ShowDialog = Windows.Forms.DialogResult.Yes Then
                    Cursor.Current = Cursors.WaitCursor
                    ProcessVacationAndSickUpdate()
                    Cursor = Cursors.Default
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes each visible data row back to PR_VacationAndSick. The hidden Id in column 1 and
    ''' RadioButton1 together pick the vacation or sick record: if none exists a new one is
    ''' inserted, otherwise the existing one is updated. Columns map back in load order, so column 4
    ''' goes to Value1, column 5 to Value2 and so on.
    ''' </summary>
    Private Sub ProcessVacationAndSickUpdate()
        Try
            Dim lngEmpID As String
            ' Object tracking stays on here, since SubmitChanges only saves changes to entities
            ' the context tracks.
            Dim pMyDatabase As New MyDatabaseContext(g_strConnectionString)
            Dim pEmpInfo As Object = Nothing
            Dim pEmpStudent As PR_VacationAndSick

            Dim lngCounter As Integer = 0
            ' Starts after the fixed header row, and hidden rows are skipped.
            For lngCtr As Integer = C1FlexGrid1.Rows.Fixed To C1FlexGrid1.Rows.Count - 1
                If C1FlexGrid1.Rows(lngCtr).Visible Then
                    lngEmpID = CStr(C1FlexGrid1(lngCtr, 1))
                    If RadioButton1.Checked Then
                        pEmpInfo = (From f In pMyDatabase.PR_VacationAndSick Where f.EmpID.Equals(lngEmpID) And f.VacationTime = True).FirstOrDefault
                    Else
                        pEmpInfo = (From f In pMyDatabase.PR_VacationAndSick Where f.EmpID.Equals(lngEmpID) And f.VacationTime = False).FirstOrDefault
                    End If
                    ' FirstOrDefault returns Nothing when the employee has no record of this kind
                    ' yet, so that case inserts a new record.
                    If IsNothing(pEmpInfo) Then
                        ' SelectedYear, CreateDate and Value7 are reset on every save, for new and
                        ' existing records alike.
                        pEmpStudent = New PR_VacationAndSick With {.EmpID = lngEmpID}
                        With pEmpStudent
                            .SelectedYear = 0
                            .CreateDate = Now
                            .VacationTime = RadioButton1.Checked
                            .Value1 = BalanceMinutes(C1FlexGrid1(lngCtr, 4))
                            .Value2 = BalanceMinutes(C1FlexGrid1(lngCtr, 5))
                            ' Columns 6 to 8 exist only for indexes 0 and 1. The allotment layout
                            ' has just columns 4 and 5, so its Value3 to Value5 are stored as 0.
                            .Value3 = If(ComboBox1.SelectedIndex < 2, BalanceMinutes(C1FlexGrid1(lngCtr, 6)), 0)
                            .Value4 = If(ComboBox1.SelectedIndex < 2, BalanceMinutes(C1FlexGrid1(lngCtr, 7)), 0)
                            .Value5 = If(ComboBox1.SelectedIndex < 2, BalanceMinutes(C1FlexGrid1(lngCtr, 8)), 0)
                            ' Value6 is written only for index 1, whose layout has column 9.
                            If ComboBox1.SelectedIndex = 1 Then .Value6 = BalanceMinutes(C1FlexGrid1(lngCtr, 9))
                            .Value7 = 0
                        End With
                        pMyDatabase.PR_VacationAndSick.InsertOnSubmit(pEmpStudent)
                        ' Each row is submitted on its own. If a later row throws, the rows
                        ' already submitted stay saved and the loop ends at the Catch.
                        pMyDatabase.SubmitChanges()
                    Else
                        ' pEmpInfo is typed Object, so these property sets are late-bound. The
                        ' values match the insert branch, except that for indexes other than 1 an
                        ' existing record keeps its Value6.
                        With pEmpInfo
                            .SelectedYear = 0
                            .CreateDate = Now
                            .VacationTime = RadioButton1.Checked
                            .Value1 = BalanceMinutes(C1FlexGrid1(lngCtr, 4))
                            .Value2 = BalanceMinutes(C1FlexGrid1(lngCtr, 5))
                            .Value3 = If(ComboBox1.SelectedIndex < 2, BalanceMinutes(C1FlexGrid1(lngCtr, 6)), 0)
                            .Value4 = If(ComboBox1.SelectedIndex < 2, BalanceMinutes(C1FlexGrid1(lngCtr, 7)), 0)
                            .Value5 = If(ComboBox1.SelectedIndex < 2, BalanceMinutes(C1FlexGrid1(lngCtr, 8)), 0)
                            If ComboBox1.SelectedIndex = 1 Then .Value6 = BalanceMinutes(C1FlexGrid1(lngCtr, 9))
                            .Value7 = 0
                        End With
                        pMyDatabase.SubmitChanges()
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox("Error saving data to database...." & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>A balance cell's hours ("40:00") in minutes; a blank cell (a zero balance is shown blank) is none.</summary>
    Private Function BalanceMinutes(ByVal value As Object) As Integer
        ' Joining with an empty string turns a Nothing cell into "". An empty cell therefore gives
        ' 0 instead of calling ToString on Nothing.
        Return If(String.IsNullOrEmpty(value & ""), 0, ConvertHoursToMinutes(value.ToString))
    End Function

    ''' <summary>
    ''' Reloads the grid whenever the accrue type changes, which throws away any unsaved edits.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        RetrieveEmployeeInformation()
    End Sub

    Private Sub C1FlexGrid1_BeforeEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid1.BeforeEdit
        ' Only the name and employee ID (columns 2 and 3) are locked; the balances can be edited.
        If e.Col > 1 And e.Col < 4 Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Fires both when RadioButton1 becomes checked and when choosing the other option unchecks it,
    ''' so each switch between vacation and sick reloads the grid once. The index check skips the
    ''' reload before ComboBox1 has a selection.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        If ComboBox1.SelectedIndex >= 0 Then
            RetrieveEmployeeInformation()
        End If
    End Sub


    Private Sub C1FlexGrid1_AfterEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles C1FlexGrid1.AfterEdit
        ' Normalizes typed hours in the balance columns (4 and up). For example, "8" and "8:" both
        ' become "8:00", and "8:30" is kept as it is. Text that is not hours and minutes is cleared;
        ' a balance may pass 24 hours ("40:00"), which GettingValidHoursFormat, a check of a day's
        ' hours, refuses.
        If e.Col > 3 Then
            Dim strDecimalString As String = C1FlexGrid1(e.Row, e.Col).ToString.Trim + ""
            If strDecimalString.Length > 0 Then
                ' InStr is 1-based and returns 0 when there is no colon. A colon with exactly two
                ' characters after it gives iCount = Length - 2, and the text is left as it is.
                Dim iCount As Integer = InStr(strDecimalString, ":")
                If iCount = 0 Then
                    strDecimalString = strDecimalString + ":" + "00"
                ElseIf iCount = strDecimalString.Length Then
                    strDecimalString += "00"
                ElseIf iCount <> strDecimalString.Length - 2 Then
                    strDecimalString += "00"
                End If
            End If
            ' The pattern needs one or more digits of hours, a colon, and minutes from 00 to 59. A
            ' blank cell skips the padding above, fails this test and stays blank, which the save
            ' reads as 0.
            If System.Text.RegularExpressions.Regex.IsMatch(strDecimalString, "^\d+:[0-5]\d$") Then
                C1FlexGrid1(e.Row, e.Col) = strDecimalString
            Else
                C1FlexGrid1(e.Row, e.Col) = ""
            End If
        End If
    End Sub


End Class
