Imports C1.Win.C1FlexGrid
Imports System.Data.SqlServerCe
Imports C1.Win.C1List

Module Module_OverimeCompensation
    ''' <summary>
    ''' Fills one grid row per record read for the given state and period. Columns 1 to 5 and 8 are
    ''' filled, and columns 6 and 7 are left blank.
    ''' </summary>
    Friend Sub GetOvertimeCompensation(ByRef fg As C1FlexGrid, datFirstDay As Date, datLastDay As Date, strState As String)
        fg.Clear(ClearFlags.UserData)
        ' Keeps only the first row, so every row added below starts at index 1.
        fg.Rows.Count = 1

        Dim decTotalWorkHours As Decimal = 0.0
        Dim decTotalWorkMinutes As Decimal = 0.0
        Dim decTotalOvertime_1_5 As Decimal = 0.0
        Dim decTotalovertime_2 As Decimal = 0.0
        Dim decTotalMinutesReported As Decimal = 0.0
        Dim decTotalP_T_HoursReported As Decimal = 0.0
        Dim decTotalP_T_MinutesReported As Decimal = 0.0
        Dim decTotalP_T_WorkMinutes As Decimal = 0.0
        Dim decTotalP_T_Overtime_1_5 As Decimal = 0.0
        Dim decTotalP_T_Overtime_2 As Decimal = 0.0
        Dim decTotal_OT_1_5_Convert As Decimal = 0.0
        Dim decTotal_OT_1_5_Hours_Cumulative As Decimal = 0.0
        Dim decTotal_Overtime_Compensate As Decimal = 0.0
        Dim decTotalRegularHours As Decimal = 0.0
        Dim decEmplCurrentMaxHoursM As Decimal = 0.0

        Dim strEmployeeName As String = String.Empty
        Dim strEmployeeMaritalStatus As String = String.Empty

        Dim strQuery As String = String.Empty
        Dim decTotalMaxHours_Annual As Decimal = 0.0
        Dim strFilterEmployeeID As String = String.Empty

        ' BETWEEN includes both the first and the last day of the period.
        strQuery = "SELECT EmployeeID, WORKWEEKStartDate, PeriodEndDate, UseAsOverTimeCompensable " & _
                    "FROM EMPLOYEE_WORK_WEEK_TABLE " & _
                    "WHERE	PeriodEndDate between '" & datFirstDay.ToShortDateString & "' and '" & datLastDay.ToShortDateString & "' " & _
                    "ORDER BY	EmployeeID, PeriodEndDate"

        Dim dt_Work_Week_Table As DataTable = Module_DataTable.QueryDatabaseForTable("WORK_WEEK_TABLE", strQuery)

        strQuery = "SELECT EmployeeID, WORKWEEKStartDate, PeriodEndDate, AtEndOfWeek, Total_Hours_Reported, " & _
                    "				  Total_Minutes_Reported, OTCompesation_Overtime_0, " & _
                    "			  OTCompesation_Overtime_5, OTCompesation_Overtime_6, UseAsOverTimeCompensable, Total_Minutes_Reported_Converted " & _
                    "FROM EMPLOYEE_WORK_WEEK_TABLE " & _
                    "WHERE	PeriodEndDate between '" & datFirstDay.ToShortDateString & "' and '" & datLastDay.ToShortDateString & "' " & _
                    "ORDER BY	EmployeeID, PeriodEndDate"

        Dim dt_EmployeeWorkWeek As DataTable = Module_DataTable.QueryDatabaseForTable("EMPLOYEE_WORK_WEEK_TABLE", strQuery)

        strQuery = "SELECT * FROM EMPL_MASTER_TABLE"
        Dim dt_Employee_Master_Table As DataTable = Module_DataTable.QueryDatabaseForTable("EMPL_MASTER_TABLE", strQuery)

        ' Only weeks flagged as compensable for the given state are read. A state of Nothing is
        ' sent as an empty string.
        strQuery = "SELECT EmployeeID, PeriodEndDate, UseAsOverTimeCompensable " & _
        "   FROM EMPLOYEE_WORK_WEEK_TABLE " & _
           "WHERE	UseAsOverTimeCompensable = 1 " & _
           "AND		PeriodEndDate between '" & datFirstDay.ToShortDateString & "' and '" & datLastDay.ToShortDateString & "' " & _
           "AND		TITLE_IV_STATE = @State " & _
           "ORDER BY	EmployeeID, PeriodEndDate"

        Dim drFoundRows_EmployeeMaster() As DataRow
        Dim drFoundRows_EmployeeWorkWeek() As DataRow
        Dim drFoundRows_Work_Week_Table() As DataRow
        Using conConnection As New SqlCeConnection(Utility.g_strConnectionString)
            Using cmdCommand As New SqlCeCommand(strQuery, conConnection)
                cmdCommand.Parameters.AddWithValue("@State", If(strState, String.Empty))
                conConnection.Open()
                Try
                    Using dtrTempData As SqlCeDataReader = cmdCommand.ExecuteReader
                        Do While dtrTempData.Read
                            strFilterEmployeeID = "WorkStat = " & dtrTempData("WorkStat").ToString

                            drFoundRows_EmployeeMaster = dt_Employee_Master_Table.Select(strFilterEmployeeID)

                            ' An employee with no master row gets no grid row.
                            If drFoundRows_EmployeeMaster.Length <> 0 Then
                                strEmployeeName = drFoundRows_EmployeeMaster(0)("LAST_NAME").ToString & ", " & drFoundRows_EmployeeMaster(0)("FIRST_NAME").ToString & " " & drFoundRows_EmployeeMaster(0)("MIDDLE_NAME").ToString
                                strEmployeeMaritalStatus = drFoundRows_EmployeeMaster(0)("MARITAL_STATUS").ToString
                                ' Any value other than 1 selects the single-employee annual limit.
                                If drFoundRows_EmployeeMaster(0)("TITLE_IV_MARRIED_STATUS") = 1 Then
                                    decTotalMaxHours_Annual = Utility.g_dblLimitMarriedEmployeeForW_2
                                Else
                                    decTotalMaxHours_Annual = Utility.g_dblLimitSingleEmployeeForW_2
                                End If

                                strFilterEmployeeID = "EmployeeID = " & dtrTempData("EmployeeID").ToString

                                drFoundRows_Work_Week_Table = dt_Work_Week_Table.Select(strFilterEmployeeID)
                                ' These totals are reset per employee, so each grid row sums only
                                ' that employee.
                                decTotalP_T_MinutesReported = 0
                                decTotalP_T_HoursReported = 0
                                decTotalP_T_WorkMinutes = 0
                                decTotal_OT_1_5_Hours_Cumulative = 0
                                decTotalP_T_Overtime_1_5 = 0
                                decTotalP_T_Overtime_2 = 0
                                decTotal_Overtime_Compensate = 0
                                If drFoundRows_Work_Week_Table.Count > 0 Then

                                    For intWeek As Integer = 0 To drFoundRows_Work_Week_Table.GetUpperBound(0)
                                        ' These totals are reset per week before the day rows are
                                        ' summed.
                                        decTotal_OT_1_5_Convert = 0.0
                                        decTotalOvertime_1_5 = 0.0
                                        decTotalovertime_2 = 0.0
                                        decTotalMinutesReported = 0.0
                                        decTotalWorkHours = 0.0
                                        decTotalWorkMinutes = 0.0
                                        decTotalRegularHours = 0.0
                                        decEmplCurrentMaxHoursM = CDec(drFoundRows_Work_Week_Table(intWeek)("AtEndOfWeek"))

                                        strFilterEmployeeID = "EmployeeID = " & drFoundRows_Work_Week_Table(intWeek)("EmployeeID").ToString
                                        drFoundRows_EmployeeWorkWeek = dt_EmployeeWorkWeek.Select(strFilterEmployeeID)
                                        For intDay As Integer = 0 To drFoundRows_EmployeeWorkWeek.GetUpperBound(0)
                                            If drFoundRows_EmployeeWorkWeek(intDay)("UseAsOverTimeCompensable") Then
                                                ' Rows with no minutes, no hours and a zero
                                                ' OTCompesation_Overtime_0 add nothing.
                                                If drFoundRows_EmployeeWorkWeek(intDay)("Total_Minutes_Reported") <> 0 Or drFoundRows_EmployeeWorkWeek(intDay)("Total_Hours_Reported") <> 0 Or drFoundRows_EmployeeWorkWeek(intDay)("OTCompesation_Overtime_0") Then
                                                    If drFoundRows_EmployeeWorkWeek(intDay)("OTCompesation_Overtime_0") = 0 Then
                                                        decTotal_OT_1_5_Convert += ConvertMinutesToRateHours(drFoundRows_EmployeeWorkWeek(intDay)("OTCompesation_Overtime_5"))
                                                        decTotalOvertime_1_5 += ConvertMinutesToRateHours(drFoundRows_EmployeeWorkWeek(intDay)("OTCompesation_Overtime_5"))
                                                        decTotalovertime_2 += ConvertMinutesToRateHours(drFoundRows_EmployeeWorkWeek(intDay)("OTCompesation_Overtime_6"))
                                                    Else
                                                        ' This is the ratio path. For example,
                                                        ' OTCompesation_Overtime_5 = 90 and
                                                        ' OTCompesation_Overtime_6 = 60 give a convert of
                                                        ' 1.5, a 1.5 value of 90 / 90 = 1 and a 2 value of
                                                        ' 60 / 180 ≈ 0.33. FormatNumber returns a string,
                                                        ' which is converted back to Decimal on the
                                                        ' addition.
                                                        decTotal_OT_1_5_Convert += FormatNumber((drFoundRows_EmployeeWorkWeek(intDay)("OTCompesation_Overtime_5") / drFoundRows_EmployeeWorkWeek(intDay)("OTCompesation_Overtime_6")), -1)
                                                        decTotalOvertime_1_5 += FormatNumber((drFoundRows_EmployeeWorkWeek(intDay)("OTCompesation_Overtime_5") / (drFoundRows_EmployeeWorkWeek(intDay)("OTCompesation_Overtime_6") * 1.5)), -1)
                                                        decTotalovertime_2 += FormatNumber((drFoundRows_EmployeeWorkWeek(intDay)("OTCompesation_Overtime_6") / (drFoundRows_EmployeeWorkWeek(intDay)("OTCompesation_Overtime_5") * 2)), -1)
                                                    End If
                                                    decTotalMinutesReported += drFoundRows_EmployeeWorkWeek(intDay)("Total_Minutes_Reported")
                                                    decTotalWorkHours += drFoundRows_EmployeeWorkWeek(intDay)("Total_Hours_Reported")
                                                    decTotalWorkMinutes += drFoundRows_EmployeeWorkWeek(intDay)("Total_Minutes_Reported_Converted")
                                                End If
                                            End If
                                        Next

                                        ' Regular hours are one third of the reported hours, so 24
                                        ' hours gives 8. When converted overtime exists, they
                                        ' count only if AtEndOfWeek × 40 is at or below it. For
                                        ' example, AtEndOfWeek = 1 needs at least 40 converted
                                        ' hours, and otherwise the week adds 0.
                                        If Not decTotalWorkHours = 0 Then
                                            If decTotal_OT_1_5_Convert = 0 Then
                                                decTotalRegularHours = decTotalWorkHours / 3
                                            Else
                                                If decEmplCurrentMaxHoursM * 40 <= decTotal_OT_1_5_Convert Then
                                                    decTotalRegularHours = decTotalWorkHours / 3
                                                End If
                                            End If
                                        End If

                                        decTotalP_T_MinutesReported += decTotalMinutesReported
                                        decTotalP_T_HoursReported += decTotalWorkHours
                                        decTotalP_T_WorkMinutes += decTotalWorkMinutes
                                        decTotal_OT_1_5_Hours_Cumulative += decTotal_OT_1_5_Convert
                                        decTotalP_T_Overtime_1_5 += decTotalOvertime_1_5
                                        decTotalP_T_Overtime_2 += decTotalovertime_2
                                        ' The cap is checked before the week is added. With a
                                        ' limit of 100, a total of 95 plus 8 reaches 103, and the
                                        ' following week pins it back to 100.
                                        If decTotal_Overtime_Compensate >= decTotalMaxHours_Annual Then
                                            decTotal_Overtime_Compensate = decTotalMaxHours_Annual
                                        Else
                                            decTotal_Overtime_Compensate += decTotalRegularHours
                                        End If
                                    Next

                                    fg.Rows.Add()
                                    fg(fg.Rows.Count - 1, 1) = strEmployeeName
                                    ' Each total is rounded to a whole number with thousands
                                    ' grouping, so 1234.6 shows as "1,235".
                                    fg(fg.Rows.Count - 1, 2) = decTotalP_T_MinutesReported.ToString("###,###,###,##0")
                                    fg(fg.Rows.Count - 1, 3) = decTotal_OT_1_5_Hours_Cumulative.ToString("###,###,###,##0")
                                    fg(fg.Rows.Count - 1, 4) = decTotalP_T_HoursReported.ToString("###,###,###,##0")
                                    fg(fg.Rows.Count - 1, 5) = decTotalP_T_Overtime_1_5.ToString("###,###,###,##0")
                                    fg(fg.Rows.Count - 1, 8) = decTotal_Overtime_Compensate.ToString("###,###,###,##0")

                                End If
                            End If
                        Loop
                    End Using
                Catch ex As Exception
                    ' Any error stops reading after the message is shown. Rows already added stay
                    ' in the grid.
                    MsgBox(ex.Message)
                Finally
                    conConnection.Close()
                End Try

            End Using
        End Using

    End Sub

End Module
