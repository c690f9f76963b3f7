' Drives a payroll time-card form. One employee's clock-in and clock-out times are entered either
' as single daily rows or as a seven-day week, then split into regular, overtime and double-time
' minutes. Load either fills the form from an existing card named by g_EntriesID, or starts a new
' card from the employee list and the payroll setup defaults. Editing a punch cell in the detail
' grid recomputes that row's worked minutes and then reruns the daily or weekly split, which also
' refreshes the three total boxes. OK inserts a new card with its detail rows, or rebuilds the
' detail rows of the existing card. The m_blnCalculate flag is cleared while code fills or saves
' the grid, so that its own cell writes do not start the recalculation.
Imports C1.Win.C1FlexGrid

Partial Class PR_TimecardActivities
    ''' <summary>
    ''' Id of the time card being edited; zero means a new card is being entered. A value above zero
    ''' makes Load read that card and lock the employee and date, and it turns off row building and
    ''' row adding.
    ''' </summary>
    Public g_EntriesID As Long = 0
    Dim m_intLastCol As Integer = 0
    Dim m_AddNewLines As Integer = 0
    ''' <summary>
    ''' True when each detail row is split on its own against the limits; False when the rows form
    ''' one week whose running total is split. It comes from payroll setup for a new card, or from
    ''' the stored card.
    ''' </summary>
    Dim m_blnDailyEntries As Boolean = False
    ''' <summary>
    ''' Gate for C1FlexGrid2_CellChanged: while it is False, cell writes made by loading and saving
    ''' do not trigger recalculation.
    ''' </summary>
    Dim m_blnCalculate As Boolean = True

    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    Private Sub PR_TimecardActivities_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' set form visual style
        Me.VisualStyle = g_ProgramVisualStyle
        Dim intStandardHours As Integer = 0
        Dim intMaxOTHours As Integer = 0
        If g_EntriesID > 0 Then
            Call RetrieveTimeCardInfomation()
            ' An existing card keeps its employee and start date fixed; only the detail grid stays
            ' open for edits.
            C1FlexGrid1.Enabled = False
            c1DateEdit1.Enabled = False
        Else
            ' The employee grid is filled first, because FirstEmployee picks its starting entry
            ' from column 1's data map.
            Call GetEmployeeInformation(C1FlexGrid1)
            ' Show first employee
            Call FirstEmployee()
            ' Retrieve Payroll Setup Information
            Call GetPayrollSetupInfomation(intStandardHours, intMaxOTHours, m_blnDailyEntries)
            ' Default Entries
            If m_blnDailyEntries = True Then
                RadioButton1.Checked = True
            Else
                RadioButton2.Checked = True
            End If
            ' For a new card the two spinners start at the setup's standard and maximum overtime
            ' hours. The split methods use the first spinner as the regular-time limit and the
            ' second as the limit where double time begins.
            NumericUpDown1.Value = intStandardHours
            NumericUpDown2.Value = intMaxOTHours
        End If
    End Sub
    ''' <summary>
    ''' Loads the card joined with its detail rows, sorted by day, into both grids and the total
    ''' boxes. Header fields are taken from the first joined row only, since every joined row
    ''' repeats them.
    ''' </summary>
    Private Sub RetrieveTimeCardInfomation()

        Dim m_blnFirstRecord As Boolean = True
        Dim intRowCount As Integer = 1
        Dim intMinutesTotal As Integer = 0
        Dim intMinutesTotalOT As Integer = 0
        Dim intMinutesTotalDT As Integer = 0
        Try
            ' Calculation stays off for the whole load and is restored in Finally, so the values
            ' written below are shown exactly as stored instead of being recomputed.
            m_blnCalculate = False
            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' Tracking is turned off because this context is only read from.
            db.ObjectTrackingEnabled = False
            Dim query = From t In db.PR_TimeCard Join td In db.PR_TimeCardDetails _
                        On t.Id Equals td.PostID Where t.Id = g_EntriesID _
                        Order By td.DateTimeCard Select _
                        t.Id, _
                        t.MaxOTHours, _
                        t.MaxDTHours, _
                        t.TimeCardDaily, _
                        EmployeeID = t.PR_EmployeeInfo.EmpID, _
                        EmployeeName = t.PR_EmployeeInfo.LName & ", " & t.PR_EmployeeInfo.FName, _
                        td.DateTimeCard, _
                        td.DateTimeIn1, _
                        td.DateTimeOut1, _
                        td.DateTimeIn2, _
                        td.DateTimeOut2, _
                        td.TotalTime, _
                        td.BreakTime, _
                        td.RegHours, _
                        td.OTHours, _
                        td.DTHours
            If Not query Is Nothing Then

                For Each row In query
                    If m_blnFirstRecord Then
                        C1FlexGrid1(0, 1) = row.EmployeeID
                        C1FlexGrid1(0, 2) = row.EmployeeName
                        m_blnDailyEntries = row.TimeCardDaily
                        ' Setting the date raises TextChanged, but SetWeekDayInfo does nothing
                        ' while g_EntriesID is above zero, so the rows added below are not
                        ' overwritten.
                        c1DateEdit1.Value = row.DateTimeCard
                        NumericUpDown1.Value = row.MaxOTHours
                        NumericUpDown2.Value = row.MaxDTHours
                        m_blnFirstRecord = False
                    End If

                    ' One grid row is appended per detail record. intRowCount follows the new row
                    ' and starts at 1, as row 0 is never filled with data anywhere in this form.
                    C1FlexGrid2.Rows.Add()        ' Add blank line in C1FlexGrid2
                    ' Column 1 holds the day's date and column 2 its DayOfWeek value, matching
                    ' what SetWeekDayInfo writes for a new card.
                    C1FlexGrid2(intRowCount, 1) = CDate(row.DateTimeCard)
                    C1FlexGrid2(intRowCount, 2) = CDate(row.DateTimeCard).DayOfWeek
                    ' An empty punch stays blank. A present punch is shown as short time text,
                    ' which the save paths later join back onto the row date.
                    If Not IsNothing(row.DateTimeIn1) Then
                        C1FlexGrid2(intRowCount, 3) = Date.Parse(CDate(row.DateTimeIn1)).ToShortTimeString()
                    End If
                    If Not IsNothing(row.DateTimeOut1) Then
                        C1FlexGrid2(intRowCount, 4) = Date.Parse(CDate(row.DateTimeOut1)).ToShortTimeString()
                    End If
                    If Not IsNothing(row.DateTimeIn2) Then
                        C1FlexGrid2(intRowCount, 5) = Date.Parse(CDate(row.DateTimeIn2)).ToShortTimeString()
                    End If
                    If Not IsNothing(row.DateTimeOut2) Then
                        C1FlexGrid2(intRowCount, 6) = Date.Parse(CDate(row.DateTimeOut2)).ToShortTimeString()
                    End If

                    ' Break, regular, overtime and double time are stored as whole minutes and
                    ' shown as hours:minutes without zero padding; for example 90 becomes "1:30"
                    ' and 65 becomes "1:5". Column 8 keeps the raw total minutes.
                    C1FlexGrid2(intRowCount, 7) = (row.BreakTime \ 60).ToString() & ":" & (row.BreakTime Mod 60).ToString()
                    C1FlexGrid2(intRowCount, 8) = row.TotalTime     ' TotalTime
                    C1FlexGrid2(intRowCount, 9) = (row.RegHours \ 60).ToString() & ":" & (row.RegHours Mod 60).ToString()
                    C1FlexGrid2(intRowCount, 10) = (row.OTHours \ 60).ToString() & ":" & (row.OTHours Mod 60).ToString()
                    C1FlexGrid2(intRowCount, 11) = (row.DTHours \ 60).ToString() & ":" & (row.DTHours Mod 60).ToString()

                    ' Despite the field names, these sums are minutes; the Finally block turns
                    ' them into the same hours:minutes text.
                    intMinutesTotal += row.RegHours
                    intMinutesTotalOT += row.OTHours
                    intMinutesTotalDT += row.DTHours
                    intRowCount += 1
                Next
            End If
        Catch ex As Exception

        Finally
            ' Runs even if the query fails, so the boxes show the totals of the rows read so far,
            ' or "0:0" if none were read.
            TextBox1.Text = CStr(intMinutesTotal \ 60) & ":" & CStr(intMinutesTotal Mod 60)
            TextBox2.Text = CStr(intMinutesTotalOT \ 60) & ":" & CStr(intMinutesTotalOT Mod 60)
            TextBox3.Text = CStr(intMinutesTotalDT \ 60) & ":" & CStr(intMinutesTotalDT Mod 60)
            m_blnCalculate = True
        End Try
    End Sub
    ''' <summary>
    ''' Row 0 columns 1 and 2 hold the same employee key, so whichever one was picked from its list
    ''' is copied to the other. The inequality test skips the copy once both columns agree.
    ''' </summary>
    Private Sub C1FlexGrid1_ComboCloseUp(sender As Object, e As RowColEventArgs) Handles C1FlexGrid1.ComboCloseUp
        ' Employee ID changed, change Employee Name
        If e.Col = 1 Then
            If IsNothing(C1FlexGrid1(0, 2)) Then
                C1FlexGrid1(0, 2) = C1FlexGrid1(0, 1)
            ElseIf C1FlexGrid1(0, 2) <> C1FlexGrid1(0, 1) Then
                C1FlexGrid1(0, 2) = C1FlexGrid1(0, 1)
            End If
            ' Employee Name changed, change Employee ID
        Else
            If IsNothing(C1FlexGrid1(0, 1)) Then
                C1FlexGrid1(0, 1) = C1FlexGrid1(0, 2)
            ElseIf C1FlexGrid1(0, 1) <> C1FlexGrid1(0, 2) Then
                C1FlexGrid1(0, 1) = C1FlexGrid1(0, 2)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Does the same sync as ComboCloseUp for typed edits. Because of the equality checks, a
    ''' repeated call with both columns already equal changes nothing.
    ''' </summary>
    Private Sub C1FlexGrid1_CellChanged(sender As Object, e As RowColEventArgs) Handles C1FlexGrid1.CellChanged
        ' Employee ID changed, change Employee Name
        If e.Col = 1 Then

            If IsNothing(C1FlexGrid1(0, 2)) Then
                C1FlexGrid1(0, 2) = C1FlexGrid1(0, 1)
            ElseIf C1FlexGrid1(0, 2) <> C1FlexGrid1(0, 1) Then
                C1FlexGrid1(0, 2) = C1FlexGrid1(0, 1)
            End If
            ' Employee Name changed, change Employee ID
        Else
            If IsNothing(C1FlexGrid1(0, 1)) Then
                C1FlexGrid1(0, 1) = C1FlexGrid1(0, 2)
            ElseIf C1FlexGrid1(0, 1) <> C1FlexGrid1(0, 2) Then
                C1FlexGrid1(0, 1) = C1FlexGrid1(0, 2)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Stops when validation fails. A new card is saved and the form stays open; an existing card
    ''' is rewritten and the form then closes.
    ''' </summary>
    Private Sub ActOk_Click(sender As Object, e As EventArgs) Handles ActOk.Click
        If Not ValidateEntries() Then
            Exit Sub
        End If
        If g_EntriesID = 0 Then
            Call SaveTimeCardEntries()
        Else
            Call UpdateTimeCardEntries()
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Rewrites an existing card. The card is stamped, and then the detail rows are inserted again
    ''' from the grid under the same g_EntriesID.
    ''' </summary>
    Private Sub UpdateTimeCardEntries()
        Dim blnSuccessfullyPost As Boolean = False
        Dim m_PostStatus As Integer = 0

        Dim db As New MyDatabaseContext(g_strConnectionString)

        Try

            Dim intRowCounter As Integer
            Dim newLine As PR_TimeCardDetails

            m_blnCalculate = False

            ' Update Time Card in PR_TimeCard Table
            Call Module_TimeCard.UpdateTimecardStamp(g_EntriesID)
            ' Both module calls run before any detail row is inserted below.
            Call Module_TimeCard.DeleteTimecardDetails(g_EntriesID)
            ' Update Time Card Details in PR_TimeCardDetails table
            For intRowCounter = 1 To C1FlexGrid2.Rows.Count - 1
                ' Only rows with a positive total in column 8 are stored; rows with no worked
                ' minutes are left out.
                If Me.C1FlexGrid2(intRowCounter, 8) > 0 Then
                    newLine = New PR_TimeCardDetails
                    newLine.PostID = g_EntriesID
                    With newLine
                        ' The stored day is the row's date with any time part dropped by the round
                        ' trip through short-date text.
                        .DateTimeCard = CDate(CDate(Me.C1FlexGrid2(intRowCounter, 1)).ToShortDateString())
                        If Not IsNothing(Me.C1FlexGrid2(intRowCounter, 3)) AndAlso Me.C1FlexGrid2(intRowCounter, 3).ToString().Length > 0 Then
                            ' Each punch is rebuilt from the row's short-date text, a space and
                            ' the cell's time text, then parsed. An empty cell leaves that punch
                            ' unset.
                            .DateTimeIn1 = DateTime.Parse(CStr(CDate(Me.C1FlexGrid2(intRowCounter, 1)).ToShortDateString() & " " & Me.C1FlexGrid2(intRowCounter, 3)))
                        End If
                        If Not IsNothing(Me.C1FlexGrid2(intRowCounter, 4)) AndAlso Me.C1FlexGrid2(intRowCounter, 4).ToString().Length > 0 Then
                            .DateTimeOut1 = DateTime.Parse(CStr(CDate(Me.C1FlexGrid2(intRowCounter, 1)).ToShortDateString() & " " & Me.C1FlexGrid2(intRowCounter, 4)))
                        End If
                        If Not IsNothing(Me.C1FlexGrid2(intRowCounter, 5)) AndAlso Me.C1FlexGrid2(intRowCounter, 5).ToString().Length > 0 Then
                            .DateTimeIn2 = DateTime.Parse(CStr(CDate(Me.C1FlexGrid2(intRowCounter, 1)).ToShortDateString() & " " & Me.C1FlexGrid2(intRowCounter, 5)))
                        End If
                        If Not IsNothing(Me.C1FlexGrid2(intRowCounter, 6)) AndAlso Me.C1FlexGrid2(intRowCounter, 6).ToString().Length > 0 Then
                            .DateTimeOut2 = DateTime.Parse(CStr(CDate(Me.C1FlexGrid2(intRowCounter, 1)).ToShortDateString() & " " & Me.C1FlexGrid2(intRowCounter, 6)))
                        End If
                        ' The break cell is read as a time. A value that does not parse as a date
                        ' stores zero.
                        If Not IsNothing(Me.C1FlexGrid2(intRowCounter, 7)) AndAlso IsDate(Me.C1FlexGrid2(intRowCounter, 7)) Then
                            ' Hours above 12 are reduced by 12 before the conversion. So a break
                            ' read as 13:15 stores (13 - 12) * 60 + 15 = 75 minutes, and one read
                            ' as 0:45 stores 45.
                            If CDate(Me.C1FlexGrid2(intRowCounter, 7)).Hour > 12 Then
                                .BreakTime = (Val(CDate(Me.C1FlexGrid2(intRowCounter, 7)).Hour) - 12) * 60 + Val(CDate(Me.C1FlexGrid2(intRowCounter, 7)).Minute)
                            Else
                                .BreakTime = Val(CDate(Me.C1FlexGrid2(intRowCounter, 7)).Hour) * 60 + Val(CDate(Me.C1FlexGrid2(intRowCounter, 7)).Minute)
                            End If
                        Else
                            .BreakTime = 0
                        End If
                        ' Column 8 already holds whole minutes, so it is parsed directly. Columns
                        ' 9 to 11 hold hours:minutes text and go through ConvertHoursToMinutes.
                        .TotalTime = Integer.Parse(C1FlexGrid2(intRowCounter, 8))
                        .RegHours = ConvertHoursToMinutes(Me.C1FlexGrid2(intRowCounter, 9).ToString())
                        .OTHours = ConvertHoursToMinutes(Me.C1FlexGrid2(intRowCounter, 10).ToString())
                        .DTHours = ConvertHoursToMinutes(Me.C1FlexGrid2(intRowCounter, 11).ToString())
                    End With
                    db.PR_TimeCardDetails.InsertOnSubmit(newLine)
                    ' Each row is submitted on its own, so an exception partway leaves the rows
                    ' before it stored and skips the success message.
                    db.SubmitChanges()
                End If

            Next

            blnSuccessfullyPost = True

        Catch ex As Exception

            MsgBox("Time Card" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        Finally

            ' Calculation is switched back on whether or not the update succeeded.
            m_blnCalculate = True

            If blnSuccessfullyPost Then

                ' ErrorForm serves here as the dialog that shows the success text; its result is
                ' not acted on.
                Dim dlg As New ErrorForm

                dlg.g_strTextMSG = My.Resources.Language.strSAVE_TIME_SUCESSFULLY

                If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                End If
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Inserts a new card and then its detail rows. The card row is submitted first, so that it
    ''' exists before the details refer to it through PostID.
    ''' </summary>
    Private Sub SaveTimeCardEntries()
        ' Check validation
        Dim blnSuccessfullyPost As Boolean = False
        Dim m_PostStatus As Integer = 0
        ' The key is taken before anything is inserted; the detail rows use the saved card's Id
        ' as PostID.
        Dim newID As Long = GetNextIdentityNumber(My.Settings.PR_TimeCardIDSetting)
        ' The creation date is today's date with the time removed.
        Dim dtRecordDate As Date = CDate(Date.Today().ToShortDateString())
        Dim intRowCounter As Integer = 0
        Dim db As New MyDatabaseContext(g_strConnectionString)
        Try
            m_blnCalculate = False

            ' Insert Time Card to PR_TimeCard Table
            Dim newMaster As New PR_TimeCard
            With newMaster
                .Id = newID
                .CreateDate = dtRecordDate
                .TimeCardDaily = m_blnDailyEntries
                ' The employee key comes from row 0, column 1 of the employee grid;
                ' ValidateEntries has already required it to be set.
                .EmployeeID = If(C1FlexGrid1(0, 1), Nothing)
                ' The two spinner values are stored as the card's two limits, and
                ' RetrieveTimeCardInfomation reads them back into the same spinners.
                .MaxOTHours = Convert.ToInt16(NumericUpDown1.Value)
                .MaxDTHours = Convert.ToInt16(NumericUpDown2.Value)
            End With
            db.PR_TimeCard.InsertOnSubmit(newMaster)
            db.SubmitChanges()

            ' Insert Time Card Details in PR_TimeCardDetails table

            For intRowCounter = 1 To C1FlexGrid2.Rows.Count - 1
                ' Uses the same row filter and field conversions as UpdateTimeCardEntries; keep
                ' the two loops in step whenever the grid layout changes.
                If Me.C1FlexGrid2(intRowCounter, 8) > 0 Then
                    ' Insert Time Card Details to PR_TimeCardDetails Table
                    Dim newLine As New PR_TimeCardDetails
                    newLine.PostID = newMaster.Id
                    With newLine
                        .DateTimeCard = CDate(CDate(Me.C1FlexGrid2(intRowCounter, 1)).ToShortDateString())
                        If Not IsNothing(Me.C1FlexGrid2(intRowCounter, 3)) AndAlso Me.C1FlexGrid2(intRowCounter, 3).ToString().Length > 0 Then
                            .DateTimeIn1 = DateTime.Parse(CStr(CDate(Me.C1FlexGrid2(intRowCounter, 1)).ToShortDateString() & " " & Me.C1FlexGrid2(intRowCounter, 3)))
                        End If
                        If Not IsNothing(Me.C1FlexGrid2(intRowCounter, 4)) AndAlso Me.C1FlexGrid2(intRowCounter, 4).ToString().Length > 0 Then
                            .DateTimeOut1 = DateTime.Parse(CStr(CDate(Me.C1FlexGrid2(intRowCounter, 1)).ToShortDateString() & " " & Me.C1FlexGrid2(intRowCounter, 4)))
                        End If
                        If Not IsNothing(Me.C1FlexGrid2(intRowCounter, 5)) AndAlso Me.C1FlexGrid2(intRowCounter, 5).ToString().Length > 0 Then
                            .DateTimeIn2 = DateTime.Parse(CStr(CDate(Me.C1FlexGrid2(intRowCounter, 1)).ToShortDateString() & " " & Me.C1FlexGrid2(intRowCounter, 5)))
                        End If
                        If Not IsNothing(Me.C1FlexGrid2(intRowCounter, 6)) AndAlso Me.C1FlexGrid2(intRowCounter, 6).ToString().Length > 0 Then
                            .DateTimeOut2 = DateTime.Parse(CStr(CDate(Me.C1FlexGrid2(intRowCounter, 1)).ToShortDateString() & " " & Me.C1FlexGrid2(intRowCounter, 6)))
                        End If
                        If Not IsNothing(Me.C1FlexGrid2(intRowCounter, 7)) AndAlso IsDate(Me.C1FlexGrid2(intRowCounter, 7)) Then
                            If CDate(Me.C1FlexGrid2(intRowCounter, 7)).Hour > 12 Then
                                .BreakTime = (Val(CDate(Me.C1FlexGrid2(intRowCounter, 7)).Hour) - 12) * 60 + Val(CDate(Me.C1FlexGrid2(intRowCounter, 7)).Minute)
                            Else
                                .BreakTime = Val(CDate(Me.C1FlexGrid2(intRowCounter, 7)).Hour) * 60 + Val(CDate(Me.C1FlexGrid2(intRowCounter, 7)).Minute)
                            End If
                        Else
                            .BreakTime = 0
                        End If
                        .TotalTime = Integer.Parse(C1FlexGrid2(intRowCounter, 8))
                        .RegHours = ConvertHoursToMinutes(Me.C1FlexGrid2(intRowCounter, 9).ToString())
                        .OTHours = ConvertHoursToMinutes(Me.C1FlexGrid2(intRowCounter, 10).ToString())
                        .DTHours = ConvertHoursToMinutes(Me.C1FlexGrid2(intRowCounter, 11).ToString())
                    End With
                    db.PR_TimeCardDetails.InsertOnSubmit(newLine)
                    ' Submitting row by row means a failure partway leaves the card and the
                    ' earlier rows already stored.
                    db.SubmitChanges()
                End If

            Next
            ' Return Successfully Message
            blnSuccessfullyPost = True
        Catch ex As Exception

            MsgBox("Time Card" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Calculation is switched back on whether or not the save succeeded.
            m_blnCalculate = True
            If blnSuccessfullyPost Then

                Dim dlg As New ErrorForm

                dlg.g_strTextMSG = My.Resources.Language.strSAVE_TIME_SUCESSFULLY

                If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                End If
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Empties the detail grid down to row 0 and resets the three totals, with focus back on the
    ''' start date.
    ''' </summary>
    Private Sub ResetScreen()
        c1DateEdit1.Focus()
        C1FlexGrid2.Clear(ClearFlags.UserData)
        C1FlexGrid2.Rows.Count = 1
        TextBox1.Text = "00:00"
        TextBox2.Text = "00:00"
        TextBox3.Text = "00:00"
    End Sub

    ''' <summary>
    ''' Only the employee key is checked, so a card with no detail rows still passes.
    ''' </summary>
    Private Function ValidateEntries() As Boolean
        ' Check if it's empty or doesn't exist in list
        If IsNothing(C1FlexGrid1(0, 1)) Then
            AMEMessageBoxShow(2, My.Resources.Language.strMSG_ENTER_Employee_ID_NUMBER)
            Return False
        End If
        Return True

    End Function
    Private Sub PR_TimecardActivities_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
    End Sub

    ''' <summary>
    ''' Builds the detail rows from the start date, for a new card only. Daily mode keeps one row
    ''' holding that date; weekly mode writes seven consecutive dates starting from it. Column 2
    ''' receives each date's DayOfWeek value.
    ''' </summary>
    Private Sub SetWeekDayInfo()
        Dim d As Date
        Dim newDay As Date
        Dim intCounter As Integer
        If g_EntriesID = 0 Then
            If IsDate(c1DateEdit1.Value) Then
                d = c1DateEdit1.Value
                If m_blnDailyEntries Then
                    ' When exactly one data row is already present it is reused. Otherwise the
                    ' grid is cut back to row 0 and one fresh row is added.
                    If C1FlexGrid2.Rows.Count = 2 Then
                        C1FlexGrid2(1, 1) = d
                        C1FlexGrid2(1, 2) = CDate(C1FlexGrid2(1, 1)).DayOfWeek
                    Else
                        C1FlexGrid2.Rows.Count = 1
                        C1FlexGrid2.Rows.Add()
                        C1FlexGrid2(1, 1) = d
                        C1FlexGrid2(1, 2) = CDate(C1FlexGrid2(1, 1)).DayOfWeek
                    End If
                Else
                    ' Week mode: offsets 0 to 6 give seven days, so a start on a Monday fills rows
                    ' 1 to 7 with Monday through Sunday.
                    For intCounter = 0 To 6
                        C1FlexGrid2.Rows.Add()
                        C1FlexGrid2(1 + intCounter, 1) = d.AddDays(intCounter).ToShortDateString()
                        C1FlexGrid2(1 + intCounter, 2) = CDate(C1FlexGrid2(1 + intCounter, 1)).DayOfWeek
                    Next
                End If
            End If
            ' Focus returns to the date editor after the rows change.
            c1DateEdit1.Focus()
        End If
    End Sub
    Private Sub c1DateEdit1_TextChanged(sender As Object, e As EventArgs) Handles c1DateEdit1.TextChanged
        Call SetWeekDayInfo()
    End Sub

    ''' <summary>
    ''' Recomputes a row's worked minutes when one of its punch cells (columns 3 to 6) changes, then
    ''' reruns the split for the card.
    ''' </summary>
    Private Sub C1FlexGrid2_CellChanged(sender As Object, e As RowColEventArgs) Handles C1FlexGrid2.CellChanged
        Dim tmpTotalMinutes As Integer
        Dim tmpBreakMinutes As Integer

        ' Writes made while loading or saving are ignored here.
        If Not m_blnCalculate Then Exit Sub
        Select Case e.Col
            Case 3, 4, 5, 6
                ' Text of exactly eight characters is taken as already formatted and is only
                ' upper-cased; anything else goes through CheckTimeFormat.
                If Me.C1FlexGrid2(e.Row, e.Col).ToString().Length = 8 Then
                    Me.C1FlexGrid2(e.Row, e.Col) = Me.C1FlexGrid2(e.Row, e.Col).ToString().ToUpper
                Else
                    Me.C1FlexGrid2(e.Row, e.Col) = CheckTimeFormat(Me.C1FlexGrid2(e.Row, e.Col))
                End If
                tmpTotalMinutes = 0
                tmpBreakMinutes = 0
                ' Worked time is the first span (columns 3 to 4) plus the second span (columns 5
                ' to 6), and each span counts only when both ends parse as times. For example,
                ' 8:00 to 12:00 and 12:30 to 17:00 give 240 + 270 = 510 minutes.
                If IsDate(Me.C1FlexGrid2(e.Row, 3)) AndAlso IsDate(Me.C1FlexGrid2(e.Row, 4)) Then
                    tmpTotalMinutes += DateDiff(DateInterval.Minute, CDate(Me.C1FlexGrid2(e.Row, 3)), CDate(Me.C1FlexGrid2(e.Row, 4)))
                End If
                If IsDate(Me.C1FlexGrid2(e.Row, 5)) AndAlso IsDate(Me.C1FlexGrid2(e.Row, 6)) Then
                    tmpTotalMinutes += DateDiff(DateInterval.Minute, CDate(Me.C1FlexGrid2(e.Row, 5)), CDate(Me.C1FlexGrid2(e.Row, 6)))
                End If
                ' When the first out and the second in are both set, the gap between them is the
                ' break, written to column 7. It is not subtracted, because the two spans already
                ' leave it out; in the example above column 7 becomes "0:30" and the total stays
                ' 510.
                If IsDate(Me.C1FlexGrid2(e.Row, 4)) AndAlso IsDate(Me.C1FlexGrid2(e.Row, 5)) Then
                    tmpBreakMinutes += DateDiff(DateInterval.Minute, CDate(Me.C1FlexGrid2(e.Row, 4)), CDate(Me.C1FlexGrid2(e.Row, 5)))
                    'new break time
                    Me.C1FlexGrid2(e.Row, 7) = CStr(tmpBreakMinutes \ 60) & ":" & CStr(tmpBreakMinutes Mod 60)
                Else
                    'has time breakin or breakout
                    If IsDate(Me.C1FlexGrid2(e.Row, 7)) Then
                        ' Otherwise a break typed into column 7 is taken off the total; one span
                        ' of 8:00 to 17:00 with a break of 1:00 gives 540 - 60 = 480.
                        tmpBreakMinutes += (CDate(Me.C1FlexGrid2(e.Row, 7)).Hour * 60 + CDate(Me.C1FlexGrid2(e.Row, 7)).Minute)
                    End If
                    'total without break time
                    tmpTotalMinutes -= tmpBreakMinutes
                End If

                ' Column 8 holds the row's worked minutes, and both split methods and both save
                ' paths read it.
                Me.C1FlexGrid2(e.Row, 8) = tmpTotalMinutes
                If m_blnDailyEntries Then
                    Call RecalculateDailyTotalHours(e.Row)
                Else
                    Call RecalculateWeeklyTotalHours()
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Splits one row against the spinners: minutes up to the first limit are regular, minutes up
    ''' to the second are overtime, and the rest are double time. With limits of 8 and 10 hours (480
    ''' and 600 minutes), 660 minutes give "8:0", "2:0" and "1:0"; 540 give "8:0" and "1:0"; 300
    ''' give "5:0" regular only.
    ''' </summary>
    Private Sub RecalculateDailyTotalHours(intLine As Integer)
        Dim intStdMinutes As Integer = CInt(NumericUpDown1.Value * 60)
        Dim intMaxMinutes As Integer = CInt(NumericUpDown2.Value * 60)
        Dim intRowTotalMinutes As Integer = 0
        Dim intOTMinutes As Integer = 0
        Dim intDTMinutes As Integer = 0

        ' A row with zero or no total keeps all three values at zero, so each is written as "0:0".
        If Val(Me.C1FlexGrid2(intLine, 8)) > 0 Then
            intRowTotalMinutes = Me.C1FlexGrid2(intLine, 8)
            ' Reset
            If intRowTotalMinutes >= intMaxMinutes Then
                intDTMinutes = intRowTotalMinutes - intMaxMinutes
                intOTMinutes = intMaxMinutes - intStdMinutes
                intRowTotalMinutes = intStdMinutes
            ElseIf intRowTotalMinutes >= intStdMinutes Then

                intDTMinutes = 0
                intOTMinutes = intRowTotalMinutes - intStdMinutes
                intRowTotalMinutes = intStdMinutes
            Else
                intOTMinutes = 0
                intDTMinutes = 0
            End If
        End If
        Me.C1FlexGrid2(intLine, 9) = CStr(intRowTotalMinutes \ 60) & ":" & CStr(intRowTotalMinutes Mod 60)
        Me.C1FlexGrid2(intLine, 10) = CStr(intOTMinutes \ 60) & ":" & CStr(intOTMinutes Mod 60)
        Me.C1FlexGrid2(intLine, 11) = CStr(intDTMinutes \ 60) & ":" & CStr(intDTMinutes Mod 60)
        ' The total boxes are rebuilt from every row after this row changes.
        Call RecalculateAllTotalHours()

    End Sub
    ''' <summary>
    ''' Adds up columns 9 to 11 over every detail row. Each hours:minutes cell is read as a time and
    ''' its hour and minute are taken, then the three sums are written to the total boxes.
    ''' </summary>
    Private Sub RecalculateAllTotalHours()
        Dim intTotalMinutes As Integer = 0
        Dim intTotalMinutesOverTime As Integer = 0
        Dim intTotalMinutesDoubleTime As Integer = 0
        Dim intCounter As Integer

        For intCounter = 1 To C1FlexGrid2.Rows.Count - 1
            intTotalMinutes += (CDate(C1FlexGrid2(intCounter, 9)).Hour * 60 + CDate(C1FlexGrid2(intCounter, 9)).Minute)
            intTotalMinutesOverTime += (CDate(C1FlexGrid2(intCounter, 10)).Hour * 60 + CDate(C1FlexGrid2(intCounter, 10)).Minute)
            intTotalMinutesDoubleTime += (CDate(C1FlexGrid2(intCounter, 11)).Hour * 60 + CDate(C1FlexGrid2(intCounter, 11)).Minute)
        Next
        TextBox1.Text = CStr(intTotalMinutes \ 60) & ":" & CStr(intTotalMinutes Mod 60)
        TextBox2.Text = CStr(intTotalMinutesOverTime \ 60) & ":" & CStr(intTotalMinutesOverTime Mod 60)
        TextBox3.Text = CStr(intTotalMinutesDoubleTime \ 60) & ":" & CStr(intTotalMinutesDoubleTime Mod 60)

    End Sub
    ''' <summary>
    ''' Splits a week cumulatively. Rows are taken in grid order, and a running total decides which
    ''' limit each row's minutes fall under, so regular time fills first across the days, then
    ''' overtime, then double time. Per-row values go to columns 9 to 11, the sums go to the total
    ''' boxes, and any exception is shown in a message box.
    ''' </summary>
    Private Sub RecalculateWeeklyTotalHours()
        Try
            Dim intStdMinutes As Integer = CInt(NumericUpDown1.Value * 60)
            Dim intMaxMinutes As Integer = CInt(NumericUpDown2.Value * 60)
            Dim intRowTotalMinutes As Integer = 0
            Dim intOTMinutes As Integer = 0
            Dim intDTMinutes As Integer = 0
            Dim intRegMinutes As Integer = 0
            Dim intRunningMinutes As Integer = 0
            Dim intCounter As Integer
            For intCounter = 1 To C1FlexGrid2.Rows.Count - 1
                ' A row with no positive total is zeroed in all four result columns and adds
                ' nothing to the running total.
                If Val(Me.C1FlexGrid2(intCounter, 8)) > 0 Then
                    intRowTotalMinutes = Me.C1FlexGrid2(intCounter, 8)
                    ' Reset OT/DT
                    If intRunningMinutes + intRowTotalMinutes > intMaxMinutes Then
                        ' The running total was already at the second limit, so the whole row is
                        ' double time.
                        If intRunningMinutes >= intMaxMinutes Then
                            Me.C1FlexGrid2(intCounter, 9) = "00:00"
                            Me.C1FlexGrid2(intCounter, 10) = "00:00"
                            Me.C1FlexGrid2(intCounter, 11) = CStr(intRowTotalMinutes \ 60) & ":" & CStr(intRowTotalMinutes Mod 60)
                            intDTMinutes = intDTMinutes + intRowTotalMinutes
                        Else
                            If intRunningMinutes + intRowTotalMinutes > intStdMinutes Then
                                If intRunningMinutes >= intStdMinutes Then
                                    Me.C1FlexGrid2(intCounter, 9) = "00:00"
                                    Me.C1FlexGrid2(intCounter, 10) = CStr((intMaxMinutes - (intStdMinutes + intOTMinutes)) \ 60) & ":" & CStr((intMaxMinutes - (intStdMinutes + intOTMinutes)) Mod 60)
                                    Me.C1FlexGrid2(intCounter, 11) = CStr((intRunningMinutes + intRowTotalMinutes - intMaxMinutes) \ 60) & ":" & CStr((intRunningMinutes + intRowTotalMinutes - intMaxMinutes) Mod 60)
                                    intDTMinutes = intDTMinutes + (intRunningMinutes + intRowTotalMinutes - intMaxMinutes)
                                    intOTMinutes = CInt(intMaxMinutes - intStdMinutes)

                                Else
                                    ' The row crosses both limits: regular fills up to the first
                                    ' limit, overtime is the whole band between the limits, and
                                    ' the rest is double time. With limits of 2400 and 3000, a
                                    ' running total of 2200 and a row of 1000 give 200 regular
                                    ' ("3:20"), 600 overtime ("10:0") and 200 double time
                                    ' ("3:20").
                                    Me.C1FlexGrid2(intCounter, 9) = CStr((intStdMinutes - intRunningMinutes) \ 60) & ":" & CStr((intStdMinutes - intRunningMinutes) Mod 60)
                                    Me.C1FlexGrid2(intCounter, 10) = CStr((intMaxMinutes - intStdMinutes) \ 60) & ":" & CStr((intMaxMinutes - intStdMinutes) Mod 60)
                                    Me.C1FlexGrid2(intCounter, 11) = CStr((intRunningMinutes + intRowTotalMinutes - intMaxMinutes) \ 60) & ":" & CStr((intRunningMinutes + intRowTotalMinutes - intMaxMinutes) Mod 60)
                                    intDTMinutes = intDTMinutes + (intRunningMinutes + intRowTotalMinutes - intMaxMinutes)
                                    intOTMinutes = CInt(intMaxMinutes - intStdMinutes)
                                    ' Once a row crosses the first limit, the regular total
                                    ' becomes that limit.
                                    intRegMinutes = intStdMinutes
                                End If
                                intRunningMinutes = intRunningMinutes + intRowTotalMinutes
                            End If
                        End If
                        intRunningMinutes = intRunningMinutes + intRowTotalMinutes

                    ElseIf intRunningMinutes + intRowTotalMinutes > intStdMinutes Then
                        If intRunningMinutes >= intStdMinutes Then
                            ' The running total was already past the first limit, so the whole row
                            ' is overtime.
                            Me.C1FlexGrid2(intCounter, 9) = "00:00"
                            Me.C1FlexGrid2(intCounter, 10) = CStr(intRowTotalMinutes \ 60) & ":" & CStr(intRowTotalMinutes Mod 60)
                            Me.C1FlexGrid2(intCounter, 11) = "00:00"
                            intOTMinutes = intOTMinutes + intRowTotalMinutes
                        Else
                            ' The row straddles the first limit. With a limit of 2400, a running
                            ' total of 2100 and a row of 480, regular is 300 ("5:0") and overtime
                            ' is 180 ("3:0").
                            Me.C1FlexGrid2(intCounter, 9) = CStr((intStdMinutes - intRunningMinutes) \ 60) & ":" & CStr((intStdMinutes - intRunningMinutes) Mod 60)
                            Me.C1FlexGrid2(intCounter, 10) = CStr((intRunningMinutes + intRowTotalMinutes - intStdMinutes) \ 60) & ":" & CStr((intRunningMinutes + intRowTotalMinutes - intStdMinutes) Mod 60)
                            Me.C1FlexGrid2(intCounter, 11) = "00:00"
                            intOTMinutes = intOTMinutes + (intRunningMinutes + intRowTotalMinutes - intStdMinutes)
                            intRegMinutes = intStdMinutes

                        End If
                        intRunningMinutes = intRunningMinutes + intRowTotalMinutes
                    Else
                        ' Still under the first limit, so the whole row is regular.
                        Me.C1FlexGrid2(intCounter, 9) = CStr(intRowTotalMinutes \ 60) & ":" & CStr(intRowTotalMinutes Mod 60)
                        Me.C1FlexGrid2(intCounter, 10) = "00:00"
                        Me.C1FlexGrid2(intCounter, 11) = "00:00"
                        intRegMinutes = intRegMinutes + intRowTotalMinutes
                        intRunningMinutes = intRunningMinutes + intRowTotalMinutes
                    End If
                Else
                    Me.C1FlexGrid2(intCounter, 8) = 0
                    Me.C1FlexGrid2(intCounter, 9) = "00:00"
                    Me.C1FlexGrid2(intCounter, 10) = "00:00"
                    Me.C1FlexGrid2(intCounter, 11) = "00:00"
                End If
            Next
            ' The boxes show the accumulated regular, overtime and double-time minutes as
            ' hours:minutes.
            TextBox1.Text = CStr(intRegMinutes \ 60) & ":" & CStr(intRegMinutes Mod 60)
            TextBox2.Text = CStr(intOTMinutes \ 60) & ":" & CStr(intOTMinutes Mod 60)
            TextBox3.Text = CStr(intDTMinutes \ 60) & ":" & CStr(intDTMinutes Mod 60)
        Catch ex As Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the first entry of column 1's data map as the current employee; when there is no map,
    ''' row 0 is left as it is.
    ''' </summary>
    Private Sub FirstEmployee()
        Dim mapCol As IDictionary = C1FlexGrid1.Cols(1).DataMap
        Dim employee As Object
        Dim getNextEmployee As Boolean = False
        If Not IsNothing(mapCol) Then
            ' The map's entries are keyed by the employee's id, which both employee columns
            ' hold. Only the first entry is used.
            For Each employee In mapCol
                ' Show first employee
                C1FlexGrid1(0, 1) = employee.Key
                C1FlexGrid1(0, 2) = employee.Key
                Exit For
            Next
        End If
    End Sub
    ''' <summary>
    ''' Moves to the entry after the current key in column 1's data map. When the current key is the
    ''' last one, or is not found, nothing changes.
    ''' </summary>
    Private Sub NextEmployee()
        Dim mapCol As IDictionary = C1FlexGrid1.Cols(1).DataMap
        Dim employee As Object
        Dim getNextEmployee As Boolean = False
        For Each employee In mapCol
            If getNextEmployee Then
                ' Show next employee
                C1FlexGrid1(0, 1) = employee.Key
                C1FlexGrid1(0, 2) = employee.Key
                Exit Sub
            Else
                If employee.Key = C1FlexGrid1(0, 1) Then
                    getNextEmployee = True
                End If
            End If

        Next
    End Sub
    ''' <summary>
    ''' Moves to the entry before the current key. intPrevEmployee starts as the current key, so
    ''' when the current key is first, the same employee is written back.
    ''' </summary>
    Private Sub PrevEmployee()
        Dim mapCol As IDictionary = C1FlexGrid1.Cols(1).DataMap
        Dim employee As Object
        Dim getNextEmployee As Boolean = False
        Dim intPrevEmployee As Object = C1FlexGrid1(0, 1)
        If Not IsNothing(mapCol) Then
            For Each employee In mapCol
                If employee.Key = C1FlexGrid1(0, 1) Then
                    getNextEmployee = True
                End If
                If getNextEmployee Then
                    ' Show previous employee
                    C1FlexGrid1(0, 1) = intPrevEmployee
                    C1FlexGrid1(0, 2) = intPrevEmployee
                    Exit Sub
                End If
                intPrevEmployee = employee.Key

            Next
        End If

    End Sub
    ''' <summary>
    ''' F5 and F6 step backward and forward through the employee list.
    ''' </summary>
    Private Sub PR_TimecardActivities_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F5    ' F5 = Prev Employee
                Call PrevEmployee()
            Case Keys.F6    ' F6 = Next Employee
                Call NextEmployee()
        End Select
    End Sub

    ''' <summary>
    ''' Enter rebuilds the detail rows from the date and then moves focus on with a Tab keystroke.
    ''' Marking the key handled stops Enter from going on to the editor.
    ''' </summary>
    Private Sub c1DateEdit1_KeyDown(sender As Object, e As KeyEventArgs) Handles c1DateEdit1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call SetWeekDayInfo()
            SendKeys.Send("{Tab}")
            e.Handled = True
        End If
    End Sub

    Private Sub c1DateEdit1_Leave(sender As Object, e As EventArgs) Handles c1DateEdit1.Leave
        If NewValidationPayrollDate(c1DateEdit1) Then
        End If
    End Sub

    ''' <summary>
    ''' A right-click on a data row of a new daily card opens a one-item menu, whose item adds a row
    ''' through ActAdd_Click.
    ''' </summary>
    Private Sub C1FlexGrid2_MouseDown(sender As Object, e As MouseEventArgs) Handles C1FlexGrid2.MouseDown
        If g_EntriesID = 0 And _
            m_blnDailyEntries And _
            C1FlexGrid2.MouseRow > 0 And _
            e.Button = MouseButtons.Right Then
            Dim cms As ContextMenuStrip = New ContextMenuStrip()
            cms.Items.Add("Add New Row")

            cms.Show(C1FlexGrid2, New Point(e.X, e.Y))
            AddHandler cms.Items(0).Click, AddressOf ActAdd_Click
            ' Disposal is queued with BeginInvoke, so the menu is disposed after its Closed event
            ' has finished rather than inside it.
            AddHandler cms.Closed, Sub(s, ev) Me.BeginInvoke(New MethodInvoker(AddressOf cms.Dispose))

        End If
    End Sub

    ''' <summary>
    ''' Asks twice for confirmation, then removes the grid's current row when the grid has more than
    ''' just row 0.
    ''' </summary>
    Private Sub ActDelete_Click(sender As Object, e As EventArgs)
        Dim result As DialogResult
        Dim strMessageText As String = Nothing
        strMessageText = My.Resources.Language.strMSG_MESSAGE_ASK_MAKE_SURE_DELETE

        result = MessageBox.Show(strMessageText, g_MSGText, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If result <> Windows.Forms.DialogResult.OK Then Exit Sub
        strMessageText = My.Resources.Language.strMSG_MESSAGE_ASK_M_SURE_DELETE_TIMECARD
        result = MessageBox.Show(strMessageText, g_MSGText, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
        If result = Windows.Forms.DialogResult.OK Then
            If C1FlexGrid2.Rows.Count > 1 Then
                Dim intLinesTotal As Integer
                ' Rows.Remove is given the index of the currently selected row.
                C1FlexGrid2.Rows.Remove(C1FlexGrid2.Row)
                intLinesTotal = C1FlexGrid2.Rows.Count - 1
            End If
        End If
    End Sub
    ''' <summary>
    ''' For a new daily card, appends a row whose date is the start date plus the new row's index
    ''' minus one. With rows 1 to 3 filled, the new row 4 gets the start date plus 3 days.
    ''' </summary>
    Private Sub ActAdd_Click(sender As Object, e As EventArgs)
        ' Add -1 line
        If g_EntriesID = 0 Then
            If m_blnDailyEntries = True Then        ' Adding Date
                If IsDate(c1DateEdit1.Value) Then
                    Dim dtDateTimeLine As Date
                    Dim intNewLineCol As Integer
                    C1FlexGrid2.Rows.Add()
                    intNewLineCol = C1FlexGrid2.Rows.Count - 1
                    dtDateTimeLine = CDate(c1DateEdit1.Value).Date.AddDays(intNewLineCol - 1)
                    C1FlexGrid2(intNewLineCol, 1) = dtDateTimeLine
                    C1FlexGrid2(intNewLineCol, 2) = CDate(C1FlexGrid2(intNewLineCol, 1)).DayOfWeek
                End If
            End If


        End If

    End Sub

End Class
