' Time card support for a payroll application. It has helpers that convert between "h:mm" text,
' decimal rate hours and whole minutes, a parser for typed clock times, and data routines over
' PR_TimeCard and PR_TimeCardDetails, whose rows are joined by the detail's PostID to the card's
' Id. Hours are kept as integer minutes: the read routines sum minutes, and the converters turn
' them into text for display. PrintTimeCardReport builds its detail report from the grid that
' GetTimeCardInfomation fills and its summary from GetTimeCardHours per employee, then adds a
' totals row. Each data routine opens its own context or connection on g_strConnectionString, and
' errors are either swallowed or only shown.
Imports System.Data.SqlServerCe
Module Module_TimeCard

#Region "Time Card information"
    ''' <summary>
    ''' Both bodies are empty, so calls do nothing and blnFlag comes back unchanged.
    ''' </summary>
    Friend Sub AddTimeCardEntries(ByRef blnFlag As Boolean)

    End Sub
    Friend Sub AddTimeCardDetails()


    End Sub
    ''' <summary>
    ''' Returns True when the employee has a card detail on the given date. strDate is converted
    ''' with CDate under the current culture. FirstOrDefault yields 0 when no row matches, which
    ''' leaves the result False. Any exception is swallowed and also gives False.
    ''' </summary>
    Friend Function CheckTimeCardExistingEntries(ByVal strDate As String, ByVal EmployeeID As Long) As Boolean
        CheckTimeCardExistingEntries = False
        Try
            Using objData As New MyDatabaseContext(g_strConnectionString)
                ' Tracking is off because the rows are only read and never submitted.
                objData.ObjectTrackingEnabled = False
                Dim result = From tc In objData.PR_TimeCard
                             Join td In objData.PR_TimeCardDetails On tc.Id Equals td.PostID
                             Where td.DateTimeCard = CDate(strDate) And tc.EmployeeID = EmployeeID
                             Select tc.Id
                Dim obj = result.FirstOrDefault
                If obj <> 0 Then
                    CheckTimeCardExistingEntries = True
                End If
            End Using
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Stamps the card's ChangedDate with the current date and time. First throws when no card has
    ''' that Id; the exception reaches AMEMessageBoxShow and nothing is saved.
    ''' </summary>
    Friend Sub UpdateTimecardStamp(ByVal EntriesID As Long)

        Try
            Using objData As New MyDatabaseContext(g_strConnectionString)
                Dim objTimeCard As PR_TimeCard = (From tc In objData.PR_TimeCard
                                                  Where tc.Id.Equals(EntriesID)).First
                If objTimeCard IsNot Nothing Then
                    objTimeCard.ChangedDate = Now()
                End If
                objData.SubmitChanges()
            End Using
        Catch ex As Exception
            AMEMessageBoxShow(0, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Removes every detail row whose PostID is the given card Id but keeps the card itself. The
    ''' query runs when enumerated, and DeleteOnSubmit only marks each row. The single SubmitChanges
    ''' then sends all the deletes together, and with no matching rows nothing is deleted.
    ''' </summary>
    Friend Sub DeleteTimecardDetails(ByVal EntriesID As Long)

        Try
            Using objData As New MyDatabaseContext(g_strConnectionString)
                Dim objDetailResult = From td In objData.PR_TimeCardDetails
                                      Where td.PostID = EntriesID
                                      Select td
                If objDetailResult IsNot Nothing Then
                    For Each objTimeCardDetails In objDetailResult
                        objData.PR_TimeCardDetails.DeleteOnSubmit(objTimeCardDetails)
                    Next
                End If
                objData.SubmitChanges()
            End Using
        Catch ex As Exception
            AMEMessageBoxShow(0, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Turns "h:mm" text into decimal hours rounded to two places. "1:30" gives 30/60 + 1 = 1.5,
    ''' returned as 1.50, and "7:20" gives 7.33. Text without a colon has no second part and throws.
    ''' </summary>
    Friend Function ConvertHoursFormatToRateForamat(ByVal strTemp As String) As Decimal
        Dim strParts() As String
        ConvertHoursFormatToRateForamat = 0
        strParts = strTemp.Split(":")
        ConvertHoursFormatToRateForamat = (Val(strParts(1)) / 60) + Val(strParts(0))

        ConvertHoursFormatToRateForamat = FormatNumber((ConvertHoursFormatToRateForamat), 2)

    End Function
    ''' <summary>
    ''' Converts "h:mm" to total minutes, so "2:15" gives 2*60 + 15 = 135. When the hour part is
    ''' negative, the minutes are added to its magnitude and the sum is negated, so "-1:30" gives
    ''' -(60 + 30) = -90.
    ''' </summary>
    Friend Function ConvertHoursToMinutes(ByVal strTemp As String) As Integer
        'Input in 00:00 format for hours:minutes
        Dim strParts() As String
        ConvertHoursToMinutes = 0
        strParts = strTemp.Split(":")
        If Val(strParts(0)) < 0 Then
            ConvertHoursToMinutes = Val(strParts(0)) * -1
            ConvertHoursToMinutes = (ConvertHoursToMinutes * 60) + (Val(strParts(1)))
            ConvertHoursToMinutes = -1 * ConvertHoursToMinutes
        Else
            ConvertHoursToMinutes = (Val(strParts(0)) * 60) + (Val(strParts(1)))
        End If
    End Function

    ''' <summary>
    ''' Function converts the R : "5.50" into minutes 
    ''' instead of using Val(str) Do not use Val here or the minutes will not convert correctly
    ''' </summary>
    ''' <param name="strTemp"></param>
    ''' <returns></returns>
    ''' <remarks>Input from the database</remarks>
    Friend Function ConvertRateHoursToMinutes(ByVal strTemp As String) As Integer
        Dim strParts() As String
        ConvertRateHoursToMinutes = 0
        strParts = strTemp.Split(".")
        ' The part after the point is read as hundredths of an hour and scaled by 0.6 to minutes,
        ' rounded. "5.50" gives 5*60 + 30 = 330, and "1.58" gives 60 + round(34.8) = 95. Text
        ' without a point throws on strParts(1).
        ConvertRateHoursToMinutes = CDbl(strParts(0)) * 60 + (CDbl(FormatNumber(0.6 * CDbl(strParts(1)), 0)))
    End Function

    ''' <summary>
    ''' Function checks to make sure the time card hours are inputed and saved into the database correctly
    ''' </summary>
    ''' <param name="strTemp"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function ValidatingHoursFormat(ByVal strTemp As String) As String
        Dim intColon As Integer
        ValidatingHoursFormat = ""

        ' When a colon is present, the text is converted as a number to two decimals. Its whole
        ' part becomes the hours, and its fraction times 60, truncated and padded by
        ' FormatTwoDigits, becomes the minutes; a fraction of .25 gives "15".
        intColon = InStr(strTemp, ":")
        If intColon > 0 Then
            Dim dblTemp As Decimal = CDec(FormatNumber(strTemp, 2))
            Dim wholeNumber As Int64 = Math.Truncate(dblTemp)
            Dim decimalPart As Single = Decimal.Subtract(dblTemp, wholeNumber)
            ValidatingHoursFormat = wholeNumber.ToString & ":" & FormatTwoDigits(Int(decimalPart * 60))
            Exit Function
        End If

        'user punch in odd holuerfs
        intColon = InStr(strTemp, ".")
        ' Without a colon, the decimal point decides. No point appends ":00", so "8" gives "8:00".
        ' Otherwise GettingValidHoursFormat may accept the text as it is. A point at the very end
        ' ("8.") or not two places from the end ("8.5": InStr gives 2 against length minus 2 = 1)
        ' returns the text unchanged. A point followed by exactly two characters that
        ' GettingValidHoursFormat rejects matches no branch and gives the empty string.
        If intColon = 0 Then
            ValidatingHoursFormat = strTemp & ":00"
        ElseIf GettingValidHoursFormat(strTemp) Then
            ValidatingHoursFormat = strTemp
        ElseIf intColon = strTemp.Length Then
            ValidatingHoursFormat = strTemp & ""
        ElseIf intColon <> strTemp.Length - 2 Then
            ValidatingHoursFormat = strTemp & ""
        End If
    End Function

    ''' <summary>
    ''' Pads values below 10 with one leading zero: 5 gives "05", while 15 stays "15".
    ''' </summary>
    Private Function FormatTwoDigits(ByVal i As Int32) As String
        If (i < 10) Then
            Return "0" & i.ToString
        Else
            Return i.ToString
        End If
    End Function

    ''' <summary>
    ''' Formats minutes as hours and minutes without padding the minutes: 95 gives "1:35", 65 gives
    ''' "1:5" and 0 gives "0:0". The sign is removed first and restored as a leading "-", so -90
    ''' gives "-1:30". With WholeHoursOnly the result rounds to the hour, with 30 minutes and up
    ''' rounding up: 89 gives "1:00" and 90 gives "2:00".
    ''' </summary>
    Friend Function ConvertMinutesToHours(ByVal intMinute As Integer, Optional ByVal WholeHoursOnly As Boolean = False) As String
        Dim blnNegative As Boolean = False
        ConvertMinutesToHours = ""
        If intMinute < 0 Then blnNegative = True
        Dim temp As TimeSpan = TimeSpan.FromMinutes(Math.Abs(intMinute))
        If WholeHoursOnly Then
            If temp.Minutes < 30 Then
                ConvertMinutesToHours = String.Format("{0}:00", Math.Floor(temp.TotalHours))
            Else
                ConvertMinutesToHours = String.Format("{0}:00", Math.Floor(temp.TotalHours) + 1)
            End If
        Else
            ConvertMinutesToHours = String.Format("{0}:{1}", Math.Floor(temp.TotalHours), temp.Minutes)
        End If
        If blnNegative Then
            ConvertMinutesToHours = "-" & ConvertMinutesToHours
        End If
        Return ConvertMinutesToHours
    End Function

    ''' <summary>
    ''' Function converts the minutes to have a '5.36' format with 2 decimals
    ''' Example 95 minutes is 1 hour 35 minutes = 1 + 0.58 = 1.58 
    ''' </summary>
    ''' <param name="intMinute"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function ConvertMinutesToRateHours(ByVal intMinute As Decimal) As String
        ConvertMinutesToRateHours = ""
        ' Divides by 60 and rounds to two decimals, so 330 minutes give "5.50".
        ' ConvertRateHoursToMinutes reverses this, turning "1.58" back into 95.
        ConvertMinutesToRateHours = (FormatNumber((intMinute / 60), 2)).ToString()
        Return ConvertMinutesToRateHours
    End Function

    Private Function LeftSTR(ByVal str As String, ByVal Length As Integer)
        '"12345"   2 -> 12, 10 -> "12345"
        LeftSTR = str.Substring(0, Math.Min(str.Length, Length))
    End Function
    Private Function RightSTR(ByVal str As String, ByVal Length As Integer)
        ' "12345"   2 -> 45,   5->12345
        RightSTR = str.Substring(Math.Max(str.Length, Length) - Length)
    End Function
    ''' <summary>
    ''' Turns typed clock shorthand into "hh:mm" text, or returns the empty string when the input
    ''' can't be read. A trailing "PM" (on inputs longer than five characters) or "P" adds 12 to the
    ''' hour. The rest must be one to four digits read as h, hh, hmm or hhmm: "9" gives 09:00, "930"
    ''' gives 09:30 and "1245" gives 12:45. The result uses the 12-hour "hh" pattern, so "3p" builds
    ''' 15:00 but returns "03:00".
    ''' </summary>
    Friend Function CheckTimeFormat(ByVal strTemp As String) As String
        Dim intPM As Integer
        CheckTimeFormat = ""
        If Len(strTemp) > 5 Then
            If UCase(RightSTR(strTemp, 2)) = "PM" Then
                strTemp = LeftSTR(Replace(strTemp, "PM", ""), 4)
                intPM = 12
            Else
                strTemp = Format(strTemp, "HH:mm")
                intPM = 0
            End If
        Else
            If UCase(RightSTR(strTemp, 1)) = "P" Then
                strTemp = LeftSTR(strTemp, Len(strTemp) - 1)
                intPM = 12
            Else
                intPM = 0
            End If
        End If
        ' Anything still longer than four characters, not numeric, or negative ends here with the
        ' empty string.
        If Len(strTemp) > 4 Or Not IsNumeric(strTemp) Or Val(strTemp) < 0 Then Exit Function
        Select Case Len(strTemp)
            Case 1 'When time is entered  as single digit number for hours only
                strTemp = TimeValue(CStr(TimeSerial(Val((LeftSTR(strTemp, 1))) + intPM, 0, 0)))
            Case 2 'When time is entered as two digits for hours only
                ' Two digits above 12, such as "13", are rejected.
                If Val((strTemp)) <= 12 Then
                    strTemp = TimeValue(CStr(TimeSerial(Val((LeftSTR(strTemp, 2))) + intPM, 0, 0)))
                Else
                    Exit Function
                End If
            Case 3 'When time is entered as a single digit for hours followed by minutes
                ' The last two digits are minutes and must be below 60, so "960" is rejected.
                If Val((RightSTR(strTemp, 2))) < 60 Then
                    strTemp = TimeValue(CStr(TimeSerial(Val((LeftSTR(strTemp, 1))) + intPM, Val((RightSTR(strTemp, 2))), 0)))
                Else
                    Exit Function
                End If
            Case 4 'complete number for time within the range hh = 1 - 12 and mm =0-59
                ' Four digits need hours of 12 or less and minutes below 60, so "1360" and "1275"
                ' both fail.
                If ((Val((LeftSTR(strTemp, 2))) <= 12) And (Val((RightSTR(strTemp, 2))) < 60)) Then
                    strTemp = TimeValue(CStr(TimeSerial(Val((LeftSTR(strTemp, 2))) + intPM, Val((RightSTR(strTemp, 2))), 0)))
                Else
                    Exit Function
                End If
        End Select
        ' The built time passes through TimeValue and CStr as text and is parsed back with
        ' Date.Parse before formatting.
        CheckTimeFormat = Format(Date.Parse(strTemp), "hh:mm")
    End Function

#End Region

#Region "Time Card sql to delete, update, retrieve"

    ''' <summary>
    ''' Deletes a card together with all its details. The details are submitted first, so no row
    ''' pointing at the card by PostID remains when the second SubmitChanges removes the card row.
    ''' First throws when no card has that Id, and the message box shows the error.
    ''' </summary>
    Friend Sub DeleteTimeCardInfomation(ByVal idTimecard As Int64)
        Try
            Dim objTimeCardData As PR_TimeCard

            Using objData As New MyDatabaseContext(g_strConnectionString)

                objTimeCardData = (From tc In objData.PR_TimeCard
                                   Where tc.Id = idTimecard).First

                If Not IsNothing(objTimeCardData) Then
                    For Each objTimeCardDetail In objTimeCardData.PR_TimeCardDetails
                        objData.PR_TimeCardDetails.DeleteOnSubmit(objTimeCardDetail)
                    Next
                    objData.SubmitChanges()
                    objData.PR_TimeCard.DeleteOnSubmit(objTimeCardData)
                    objData.SubmitChanges()
                End If
            End Using

        Catch ex As Exception
            AMEMessageBoxShow(0, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Removes only the PR_TimeCard row, using a parameterised command; this statement does not
    ''' touch detail rows. Errors are shown with style 48, the exclamation icon.
    ''' </summary>
    Friend Sub NewDeleteTimeCardInfomation(ByVal idTimecard As Int64)
        Try
            Dim conn As New SqlCeConnection(g_strConnectionString)
            Dim cmd As New SqlCeCommand("Delete from PR_TimeCard where Id = @Id", conn)
            cmd.Parameters.AddWithValue("@Id", idTimecard)
            conn.Open()
            cmd.ExecuteNonQuery()
            conn.Close()
        Catch ex As Exception
            MsgBox("Delete from PR_TimeCard : " & ex.Message, 48)
        End Try
    End Sub
    ''' <summary>
    ''' Sets ChangedDate to today's date with the time at midnight, by going through short-date text
    ''' and CDate. UpdateTimecardStamp, by contrast, stores the current time as well.
    ''' </summary>
    Friend Sub NewUpdateTimeCardInfomation(ByVal idTimecard As Int64)
        Try
            Dim conn As New SqlCeConnection(g_strConnectionString)
            Dim DtUpdate As Date = CDate(Now.ToShortDateString)
            Dim cmd As New SqlCeCommand("Update PR_TimeCard Set ChangedDate = @ChangedDate where ID = @ID", conn)
            cmd.Parameters.AddWithValue("@ChangedDate", DtUpdate)
            cmd.Parameters.AddWithValue("@ID", idTimecard)
            conn.Open()
            cmd.ExecuteNonQuery()
            conn.Close()
        Catch ex As Exception
            MsgBox("Update PR_TimeCard : " & ex.Message, 48)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the payroll setup row with Id 1 and returns the overtime and double time thresholds
    ''' that apply. These are the daily pair when OvertimeTypeCalculation is 1, and the weekly pair
    ''' otherwise. On an error, including a missing row, the ByRef values may keep what the caller
    ''' passed in.
    ''' </summary>
    Friend Sub GetPayrollSetupInfomation(ByRef intOTHours As Integer, ByRef intDTHours As Integer, ByRef blnDaily As Boolean)
        Try
            Using objData As New MyDatabaseContext(g_strConnectionString)
                objData.ObjectTrackingEnabled = False
                Dim objPRSetup As PR_Setup = (From ps In objData.PR_Setup
                                              Where ps.Id = 1).First
                If objPRSetup IsNot Nothing Then
                    blnDaily = If(objPRSetup.OvertimeTypeCalculation = 1, True, False)
                    If blnDaily Then
                        intOTHours = objPRSetup.DailyHoursOvertime
                        intDTHours = objPRSetup.DailyHoursDoubletime
                    Else
                        intOTHours = objPRSetup.WeeklyHoursOvertime
                        intDTHours = objPRSetup.WeeklyHoursDoubletime
                    End If
                End If
            End Using
        Catch ex As Exception
            MsgBox("Getting Payroll Setup Information : " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    ''' <summary>
    ''' Adds the employee's regular, overtime and double time minutes for each card day from
    ''' datFirstDay to datLastDay to the ByRef totals. It adds to the values it receives rather than
    ''' resetting them, so callers start them at 0, as PrintTimeCardReport does. Both bounds are cut
    ''' to the date through short-date text. Errors are swallowed, leaving the sums reached so far.
    ''' </summary>
    Friend Sub GetTimeCardHours(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal lnEmployeeID As Long, ByRef intRegHours As Integer, ByRef intOTHours As Integer, ByRef intDTHours As Integer)
        Try
            Using objData As New MyDatabaseContext(g_strConnectionString)
                objData.ObjectTrackingEnabled = False
                Dim result = From tc In objData.PR_TimeCard
                             Join td In objData.PR_TimeCardDetails On tc.Id Equals td.PostID
                             Where (td.DateTimeCard >= CDate(datFirstDay.ToShortDateString) And td.DateTimeCard <= CDate(datLastDay.ToShortDateString)) And tc.EmployeeID = lnEmployeeID
                             Order By td.DateTimeCard
                             Select td.RegHours, td.OTHours, td.DTHours, td.DateTimeCard

                If result IsNot Nothing Then
                    For Each objTimecardDetail In result
                        intRegHours = intRegHours + objTimecardDetail.RegHours
                        intOTHours = intOTHours + objTimecardDetail.OTHours
                        intDTHours = intDTHours + objTimecardDetail.DTHours
                    Next
                End If
            End Using
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fills fg1 with one row per card day in the date range, ordered by date, for one employee or,
    ''' when lnEmployeeID is 0, for all employees. Each row's minutes are added to the three ByRef
    ''' totals. The grid needs at least 15 columns, and column 0 is never written. Errors are
    ''' swallowed, leaving the rows and totals added so far.
    ''' </summary>
    Friend Sub GetTimeCardInfomation(ByRef fg1 As C1.Win.C1FlexGrid.C1FlexGrid, ByVal datFirstDay As Date, ByVal datLastDay As Date, ByRef intTotalRegHrs As Integer, ByRef intTotalOTHrs As Integer, ByRef intTotalDTHrs As Integer, Optional ByVal lnEmployeeID As Long = 0)
        ' Untyped so that either query can be held; members of obj are then bound late, at run
        ' time.
        Dim objEnumList
        Dim obj
        Dim intRow As Integer = 0

        With fg1
            ' Clearing UserData and setting the count to 1 leaves only row 0 before data rows are
            ' appended.
            .Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
            .Rows.Count = 1
        End With

        Try
            Using objData As New MyDatabaseContext(g_strConnectionString)
                objData.ObjectTrackingEnabled = False

                If lnEmployeeID = 0 Then
                    Dim result = From tc In objData.PR_TimeCard
                                 Join td In objData.PR_TimeCardDetails On tc.Id Equals td.PostID
                                 Where td.DateTimeCard >= CDate(datFirstDay.ToShortDateString) And td.DateTimeCard <= CDate(datLastDay.ToShortDateString)
                                 Order By td.DateTimeCard
                                 Select tc.Id, EmployeeID = tc.PR_EmployeeInfo.EmpID, EmployeeName = tc.PR_EmployeeInfo.LName & ", " & tc.PR_EmployeeInfo.FName, td.DateTimeCard, td.DateTimeIn1, td.DateTimeOut1, td.DateTimeIn2, td.DateTimeOut2, td.BreakTime, td.RegHours, td.OTHours, td.DTHours, tc.TimeCardDaily

                    objEnumList = result
                Else
                    Dim result = From tc In objData.PR_TimeCard
                             Join td In objData.PR_TimeCardDetails On tc.Id Equals td.PostID
                             Where (td.DateTimeCard >= CDate(datFirstDay.ToShortDateString) And td.DateTimeCard <= CDate(datLastDay.ToShortDateString)) And tc.EmployeeID = lnEmployeeID
                             Order By td.DateTimeCard
                             Select tc.Id, EmployeeID = tc.PR_EmployeeInfo.EmpID, EmployeeName = tc.PR_EmployeeInfo.LName & ", " & tc.PR_EmployeeInfo.FName, td.DateTimeCard, td.DateTimeIn1, td.DateTimeOut1, td.DateTimeIn2, td.DateTimeOut2, td.BreakTime, td.RegHours, td.OTHours, td.DTHours, tc.TimeCardDaily

                    objEnumList = result
                End If

                If objEnumList IsNot Nothing Then
                    For Each obj In objEnumList
                        fg1.Rows.Add()
                        intRow = fg1.Rows.Count - 1
                        fg1(intRow, 1) = obj.Id()
                        fg1(intRow, 2) = obj.EmployeeID()
                        fg1(intRow, 3) = obj.EmployeeName()
                        fg1(intRow, 4) = obj.DateTimeCard
                        Dim dtDateTimeCard As Date = obj.DateTimeCard()
                        fg1(intRow, 5) = dtDateTimeCard.DayOfWeek
                        ' Punches are shown on the 24-hour clock, and a missing punch leaves its
                        ' cell empty.
                        If Not IsNothing(obj.DateTimeIn1()) Then
                            dtDateTimeCard = obj.DateTimeIn1()
                            fg1(intRow, 6) = dtDateTimeCard.ToString("HH:mm")
                        End If
                        If Not IsNothing(obj.DateTimeOut1()) Then
                            dtDateTimeCard = obj.DateTimeOut1()
                            fg1(intRow, 7) = dtDateTimeCard.ToString("HH:mm")
                        End If
                        If Not IsNothing(obj.DateTimeIn2()) Then
                            dtDateTimeCard = obj.DateTimeIn2()
                            fg1(intRow, 8) = dtDateTimeCard.ToString("HH:mm")
                        End If
                        If Not IsNothing(obj.DateTimeOut2()) Then
                            dtDateTimeCard = obj.DateTimeOut2()
                            fg1(intRow, 9) = dtDateTimeCard.ToString("HH:mm")
                        End If
                        ' Minutes become unpadded "h:m" text, so 125 gives "2:5".
                        fg1(intRow, 10) = (obj.BreakTime() \ 60).ToString & ":" & (obj.BreakTime() Mod 60).ToString
                        fg1(intRow, 11) = (obj.RegHours() \ 60).ToString & ":" & (obj.RegHours() Mod 60).ToString
                        fg1(intRow, 12) = (obj.OTHours() \ 60).ToString & ":" & (obj.OTHours() Mod 60).ToString
                        fg1(intRow, 13) = (obj.DTHours() \ 60).ToString & ":" & (obj.DTHours() Mod 60).ToString
                        fg1(intRow, 14) = obj.TimeCardDaily()

                        intTotalRegHrs += obj.RegHours
                        intTotalOTHrs += obj.OTHours
                        intTotalDTHrs += obj.DTHours
                    Next
                End If
            End Using
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Time card report"
    ''' <summary>
    ''' The time card report that PR_TimecardReport opens: index 87 the summary (parameters
    ''' "from,to"), 88 the details (parameters "from,to,ALL" or "from,to," and the employee's id).
    ''' The summary totals each employee's regular, overtime and double time hours of the dates; the
    ''' details list each day of the cards as the screen's list shows them. The totals close both.
    ''' </summary>
    Friend Sub PrintTimeCardReport(ByRef doc As C1.C1Preview.C1PrintDocument, ByVal strParameters As String, ByVal blnDetail As Boolean)
        ' The first two comma-separated parts are the date range, converted with CDate; how the
        ' rest is read depends on blnDetail.
        Dim arrParameters As String() = strParameters.Split(","c)
        Dim datFirstDay As Date = CDate(arrParameters(0))
        Dim datLastDay As Date = CDate(arrParameters(1))
        Dim intTotalRegHrs As Integer = 0
        Dim intTotalOTHrs As Integer = 0
        Dim intTotalDTHrs As Integer = 0
        Dim rt As C1.C1Preview.RenderTable
        Dim intRow As Integer = 0
        Dim arrCaptions As String()

        If blnDetail Then
            Dim lnEmployeeID As Long = 0
            ' A numeric third part selects one employee. "ALL", an empty part or no part leaves 0,
            ' which means every employee.
            If arrParameters.Length > 2 AndAlso IsNumeric(arrParameters(2)) Then lnEmployeeID = CLng(arrParameters(2))
            ' The grid only holds GetTimeCardInfomation's rows; its 15 columns cover indexes 0 to
            ' 14, which the fill writes.
            Dim fg As New C1.Win.C1FlexGrid.C1FlexGrid
            fg.Cols.Count = 15
            GetTimeCardInfomation(fg, datFirstDay, datLastDay, intTotalRegHrs, intTotalOTHrs, intTotalDTHrs, lnEmployeeID)
            arrCaptions = {"Employee ID", "Employee Name", "Date", "Day", "In", "Out", "In", "Out", "Break", "Regular", "Overtime", "Double Time"}
            rt = NewReportTable(arrCaptions)
            For r As Integer = 1 To fg.Rows.Count - 1
                intRow = r
                rt.Cells(intRow, 0).Text = fg(r, 2) & ""
                rt.Cells(intRow, 1).Text = fg(r, 3) & ""
                rt.Cells(intRow, 2).Text = CDate(fg(r, 4)).ToShortDateString
                ' The list keeps the day as its DayOfWeek number, Sunday 0.
                rt.Cells(intRow, 3).Text = WeekdayName(CInt(fg(r, 5)) + 1, True, FirstDayOfWeek.Sunday)
                ' Grid columns 6 to 13 (both punch pairs, break and the three hour columns) fill
                ' table columns 4 to 11.
                For c As Integer = 6 To 13
                    rt.Cells(intRow, c - 2).Text = fg(r, c) & ""
                Next
            Next
        Else
            arrCaptions = {"Employee ID", "Employee Name", "Regular", "Overtime", "Double Time"}
            rt = NewReportTable(arrCaptions)
            Using objData As New MyDatabaseContext(g_strConnectionString)
                objData.ObjectTrackingEnabled = False
                ' Each employee with a card day in the dates, once.
                Dim result = (From tc In objData.PR_TimeCard
                              Join td In objData.PR_TimeCardDetails On tc.Id Equals td.PostID
                              Where td.DateTimeCard >= datFirstDay.Date And td.DateTimeCard <= datLastDay.Date
                              Select tc.EmployeeID).Distinct.ToList
                ' All employees are loaded and filtered in memory against the distinct ids, then
                ' ordered by EmpID.
                Dim employees = objData.PR_EmployeeInfo.ToList.Where(Function(e) result.Contains(e.Id)).OrderBy(Function(e) e.EmpID)
                For Each objEmployee In employees
                    Dim intRegHours As Integer = 0
                    Dim intOTHours As Integer = 0
                    Dim intDTHours As Integer = 0
                    ' Each employee's minutes come from a separate query. The three counters start
                    ' at 0 for each employee because GetTimeCardHours adds to them.
                    GetTimeCardHours(datFirstDay, datLastDay, objEmployee.Id, intRegHours, intOTHours, intDTHours)
                    intRow += 1
                    rt.Cells(intRow, 0).Text = objEmployee.EmpID
                    rt.Cells(intRow, 1).Text = objEmployee.LName & ", " & objEmployee.FName
                    rt.Cells(intRow, 2).Text = ConvertMinutesToHours(intRegHours)
                    rt.Cells(intRow, 3).Text = ConvertMinutesToHours(intOTHours)
                    rt.Cells(intRow, 4).Text = ConvertMinutesToHours(intDTHours)
                    intTotalRegHrs += intRegHours
                    intTotalOTHrs += intOTHours
                    intTotalDTHrs += intDTHours
                Next
            End Using
        End If

        ' The totals sit under the hours columns, the last three.
        intRow += 1
        ' intRow still holds the last data row, so the totals go one row below it; with no data
        ' rows it is 0 and the totals land in row 1. With 12 detail captions the regular total
        ' goes to column 9, and with 5 summary captions to column 2.
        rt.Cells(intRow, 0).Text = "Total"
        rt.Cells(intRow, arrCaptions.Length - 3).Text = ConvertMinutesToHours(intTotalRegHrs)
        rt.Cells(intRow, arrCaptions.Length - 2).Text = ConvertMinutesToHours(intTotalOTHrs)
        rt.Cells(intRow, arrCaptions.Length - 1).Text = ConvertMinutesToHours(intTotalDTHrs)
        rt.Rows(intRow).Style.FontBold = True

        ' The heading is added before the table, so it comes first in the body.
        doc.Body.Children.Add(New C1.C1Preview.RenderText(If(blnDetail, "Time Card Information - Details", "Time Card Information - Summaries")))
        doc.Body.Children.Add(rt)
    End Sub
#End Region
End Module
