' Fills one grid with a per-employee payroll total for the quarter in the current state. Code and
' payroll tables are loaded into memory, then the quarter's wage lines are read from the database
' and matched to employees in tblPrevMAX by LineNumber. For each matching line whose employee
' belongs to the state, the employee's payroll rows are found by badge, their wage lines by SeqNo,
' and qualifying amounts and hours are summed. Positive totals add a grid row and are accumulated
' into decTotalAmount.
Option Strict Off
Option Explicit On

Imports WELSANOR
Imports System.Data.SqlServerCe
Imports System.Runtime.InteropServices
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Util

Module Module_NE

    ''' <summary>
    ''' fg1 is cleared of content and rows first. decTotalAmount is only added to, so it keeps
    ''' whatever value the caller passes in.
    ''' </summary>
    Friend Sub Retrieve_NE_UI_11W_Infomation(ByRef fg1 As C1FlexGrid, ByRef decTotalAmount As Decimal, ByVal datQuarterFirstDay As Date, ByVal datQuarterLastDay As Date)

        Dim strDev As String = g_strState

        Dim strSelect As String
        Dim bPrevQuarterPayroll As Boolean
        Dim bPayoff As Boolean
        Dim decWageAmount1 As Decimal
        Dim decPayRollAmount As Decimal

        Dim lngNEHours As Long

        Dim strCompanyName As String
        Dim strStateName As String
        Dim strMFGrouper As String
        Dim strLOB As String

        Dim drEmp(), drWage(), drPQWage(), drWBCode() As DataRow

        fg1.Clear(ClearFlags.Content)
        fg1.Rows.Count = 0

        Dim strQuery As String

        strQuery = String.Empty
        strQuery = "SELECT tblPayroll.LineNumber, tblPayroll.FEIN, tblPayroll.CompanyCode, tblPayroll.CompanyName " + _
                   ", tblPayroll.City, tblPayroll.StatePayroll, tblPayroll.EnterDate, tblPayroll.PRGroup, tblPayroll.PRGroup2, tblPayroll.Office, tblPayroll.Division, tblPayroll.HireDate, tblPayroll.Size, tblPayroll.Occupancy, tblPayroll.Groups, tblPayroll.WorkHourADay, tblPayroll.WorkWeekAYear, tblPayroll.PayHourADay, tblPayroll.PayWeekAYear, tblPayroll.WorkCompCode, tblPayroll.UIFactor, tblPayroll.MaxWage, tblPayroll.AddUser, tblPayroll.AddDate, tblPayroll.ChangeUser, tblPayroll.ChangeDate, tblPayroll.PRGroup, tblPayroll.LOB, tblPayroll.EmployeeCode, tblPayroll.MF, tblPayroll.Type, tblPayroll.Exported, tblPayroll.ExportedCode, tblPayroll.ExportedDate, tblPayroll.ExportedRecord " + _
                   "FROM tblPayroll " + _
                   "WHERE (((tblPayroll.StatePayroll) = '" + datQuarterFirstDay.ToShortDateString + _
                   "') AND ((tblPayroll.UIFactor) = '5' AND  (tblPayroll.Type)='EI' AND (tblPayroll.FEIN = '" + datQuarterLastDay.ToShortDateString + _
                   "') and DateToDelete is null) )order by tblPayroll.CompanyName,tblPayroll.BadgeNumber"

        ' This payroll table is searched by Badge for each employee below; its rows decide which
        ' SeqNo groups of wage lines are summed.
        Dim dtQtr As DataTable = QueryDatabaseForTable(SQL_PAYROLL_SELECTION_TABLE + "tblPayroll", strQuery)

        strQuery = "SELECT tblWages.LineNumber, tblWages.StartDate, tblWages.BadgeNumber, tblWages.FEIN, tblWages.CompanyCode, tblWages.PayrollDate, tblWages.PayrollNumber, tblWages.SequenceNumber, tblWages.TaxCode, tblWages.Amount, tblWages.Hours, tblWages.SSA, tblWages.State, tblWages.County, tblWages.City, tblWages.School, tblWages.UIFactor, tblWages.Type, tblWages.EnterDate, tblWages.AddUser, tblWages.AddDate, tblWages.ChangeUser, tblWages.ChangeDate, tblWages.Periodcode, tblWages.PeriodID, tblWages.Exported, tblWages.ExportedWage, tblWages.ExportedDate, tblWages.ExportedRecord " + _
                   "FROM tblWages " + _
                   "WHERE ((tblWages.PayrollDate >= '" + datQuarterFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + _
                   "' AND tblWages.PayrollDate <= '" + datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + "')) order by tblWages.PayrollDate"

        ' The same quarter range is both kept here in memory, where it is searched by SeqNo, and
        ' streamed later by the reader to drive the loop.
        Dim dtWages As DataTable = QueryDatabaseForTable(SQL_WAGES_SELECTION_TABLE + "tblWages", strQuery)

        strQuery = SQL_SS_TABLE

        Dim dtCode As DataTable = QueryDatabaseForTable("tblSS", strQuery)

        strQuery = SQL_MAX_TABLE
        Dim dtWBCode As DataTable = QueryDatabaseForTable("tblMAX", strQuery)

        strQuery = SQL_PREV_MAX_TABLE
        Dim dtPQWage As DataTable = QueryDatabaseForTable("tblPrevMAX", strQuery)

        bPrevQuarterPayroll = False
        bPayoff = False

        strSelect = String.Empty
        strCompanyName = String.Empty
        strStateName = String.Empty
        strMFGrouper = String.Empty
        strLOB = String.Empty
        decWageAmount1 = 0
        decPayRollAmount = 0
        lngNEHours = 0

        Dim decWageBaseMax As Decimal = GetStateSetupInfo(g_Year, strDev, 2)

        Dim oSecurityManager As New MainSecurityManager()

        strQuery = "SELECT tblWages.LineNumber, tblWages.StartDate, tblWages.BadgeNumber, tblWages.FEIN, tblWages.CompanyCode, tblWages.PayrollDate, tblWages.PayrollNumber, tblWages.SequenceNumber, tblWages.TaxCode, tblWages.Amount, tblWages.Hours, tblWages.SSA, tblWages.State, tblWages.County, tblWages.City, tblWages.School, tblWages.UIFactor, tblWages.Type, tblWages.EnterDate, tblWages.AddUser, tblWages.AddDate, tblWages.ChangeUser, tblWages.ChangeDate, tblWages.Periodcode, tblWages.PeriodID, tblWages.Exported, tblWages.ExportedWage, tblWages.ExportedDate, tblWages.ExportedRecord " + _
                   "FROM tblWages " + _
                   "WHERE ((tblWages.PayrollDate >= '" + datQuarterFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + _
                   "' AND tblWages.PayrollDate <= '" + datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + "')) order by tblWages.PayrollDate"

        Dim conn As New SqlCeConnection(g_strConnectionString)

        Try
            Dim comm As New SqlCeCommand(strQuery, conn)

            Try
                conn.Open()

                Try
                    Using dr As SqlCeDataReader = comm.ExecuteReader()

                        While dr.Read()
                            strSelect = "LineNumber = " + dr("LineNumber").ToString
                            drEmp = dtPQWage.Select(strSelect)

                            If drEmp.Length <> 0 Then
                                ' There is no per-badge guard here. Each quarter wage line whose
                                ' employee matches the state runs this whole block again and can
                                ' add another row for the same badge.
                                If drEmp(0)(51) = strDev Then

                                    decPayRollAmount = 0
                                    lngNEHours = 0
                                    ' Four text fields of the tblPrevMAX row are read with DBNull
                                    ' turned into an empty string, so the Length and Mid calls
                                    ' below never see DBNull.
                                    strCompanyName = CType(IIf(Not IsDBNull(drEmp(0)(4)), drEmp(0)(4), ""), String)
                                    strStateName = CType(IIf(Not IsDBNull(drEmp(0)(1)), drEmp(0)(1), ""), String)
                                    strMFGrouper = CType(IIf(Not IsDBNull(drEmp(0)(2)), drEmp(0)(2), ""), String)
                                    strLOB = CType(IIf(Not IsDBNull(drEmp(0)(3)), drEmp(0)(3), ""), String)

                                    strSelect = "Badge = " + dr("BadgeNumber").ToString
                                    drWBCode = dtQtr.Select(strSelect, "")
                                    ' bPayoff is reset before each employee and is taken from
                                    ' column 62 only when that column is not DBNull.
                                    bPayoff = False
                                    If Not IsDBNull(drEmp(0)(62)) Then
                                        bPayoff = drEmp(0)(62)
                                    End If

                                    For i As Integer = 0 To drWBCode.GetUpperBound(0)

                                        strSelect = "SeqNo = " + drWBCode(i)(0).ToString
                                        drWage = dtWages.Select(strSelect, "")
                                        decWageAmount1 = 0

                                        For j As Integer = 0 To drWage.GetUpperBound(0)
                                            ' When column 20 is true, the code is checked in tblSS
                                            ' (column 5), and hours from column 3 are summed even
                                            ' for lines whose amount does not qualify. Otherwise
                                            ' tblMAX decides through columns 1 and 7, and no hours
                                            ' are added.
                                            If drWage(j)(20) Then

                                                strSelect = "Code = " + drWage(j)(19).ToString
                                                drPQWage = dtCode.Select(strSelect)

                                                If drEmp(0)(19) AndAlso (bPayoff Or drPQWage(0)(5)) Then
                                                    decWageAmount1 = decWageAmount1 + drWage(j)(11)
                                                End If

                                                If Not IsDBNull(drWage(j)(3)) Then
                                                    lngNEHours = lngNEHours + drWage(j)(3)
                                                End If

                                            Else
                                                strSelect = "Code = " + drWage(j)(19).ToString
                                                drPQWage = dtWBCode.Select(strSelect)
                                                ' Column 1 equal to 2 yields False, and anything
                                                ' else yields True. The amount counts when column 7
                                                ' matches that flag or payoff is set, and only if
                                                ' employee column 19 is true. A code with no match
                                                ' makes index 0 throw, which ends the read loop at
                                                ' the Catch.
                                                bPrevQuarterPayroll = IIf(drPQWage(0)(1) = 2, False, True)

                                                If drEmp(0)(19) AndAlso (bPayoff Or drPQWage(0)(7) = bPrevQuarterPayroll) Then

                                                    decWageAmount1 = decWageAmount1 + drWage(j)(11)

                                                End If
                                            End If

                                        Next

                                        ' Each payroll's qualifying total is added to the employee
                                        ' sum without any yearly cap.
                                        decPayRollAmount = decPayRollAmount + decWageAmount1

                                    Next

                                    ' Zero or negative totals add no row and leave decTotalAmount
                                    ' unchanged.
                                    If decPayRollAmount > 0 Then
                                        fg1.Rows.Add()
                                        If strCompanyName.Length > 0 Then
                                            fg1(fg1.Rows.Count - 1, 1) = oSecurityManager.StringDecrypt(strCompanyName, g_MSGText)
                                        End If

                                        ' Column 2 joins the name field with the first character
                                        ' of the grouper and LOB fields. Mid on an empty string
                                        ' yields an empty part, so "ABC", "" and "R" give "ABC
                                        ' R".
                                        fg1(fg1.Rows.Count - 1, 2) = strStateName + " " + Mid(strMFGrouper, 1, 1) + " " + Mid(strLOB, 1, 1)
                                        fg1(fg1.Rows.Count - 1, 3) = FormatNumber(decPayRollAmount, 2)
                                        ' Long divided by 60 with / is a floating division, so
                                        ' 5400 shows as 90 and 90 shows as 1.5.
                                        fg1(fg1.Rows.Count - 1, 4) = lngNEHours / 60
                                        fg1(fg1.Rows.Count - 1, 5) = "UIXAR"
                                        decTotalAmount = decTotalAmount + decPayRollAmount
                                    End If

                                End If
                            End If
                        End While

                    End Using

                Catch ex As Exception

                Finally
                    ' The connection is closed even when the loop throws. The exception is caught
                    ' without rethrow, so rows and totals already added remain.
                    conn.Close()
                End Try

            Finally
                comm.Dispose()
            End Try
        Finally
            conn.Dispose()
        End Try


    End Sub

End Module
