' Builds a quarterly unemployment wage listing for the current state. It loads year-to-date
' payroll and wage rows plus three code tables into memory, then reads the quarter's wage lines
' one at a time from the database. For each badge not yet seen whose tblPrevMAX row matches the
' state, it sums qualifying wage amounts per payroll. Payrolls before the quarter fill a yearly
' cap first, and in-quarter wages are then split into a part under the cap and the rest. The first
' 12 employees go to fg1 and the rest to fg2, with running totals kept in htTotalWages under keys
' 0-1 and 2-3.
Option Strict Off
Option Explicit On

Imports WELSANOR
Imports System.Data.SqlServerCe
Imports System.Runtime.InteropServices
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Util

Module Module_MT

    ''' <summary>
    ''' fg1 and fg2 are emptied of both content and rows before filling. htTotalWages is only added
    ''' to and never cleared here, so totals from earlier calls carry over unless the caller resets
    ''' them. The quarter dates bound the streamed reader query, while the year start from g_Year
    ''' bounds the in-memory payroll and wage tables.
    ''' </summary>
    Friend Sub Retrieve_MT_UI5_Infomation(ByRef fg1 As C1FlexGrid, ByRef fg2 As C1FlexGrid, ByRef htTotalWages As Hashtable, ByVal datQuarterFirstDay As Date, ByVal datQuarterLastDay As Date)

        Dim strDev As String = g_strState

        Dim bPrevQuarterPayroll As Boolean

        Dim dtCode As DataTable
        Dim dtWages As DataTable
        Dim dtQtr As DataTable
        Dim dtCurrentQuarterWage As DataTable
        Dim dtPrevQuarterWage As DataTable

        Dim drEmp() As DataRow
        Dim drWage(), drPQWage() As DataRow

        Dim drCurrentQuarterWage() As DataRow

        Dim conn As SqlCeConnection
        Dim comm As SqlCeCommand
        Dim strQuery As String
        Dim strSelect As String

        Dim decWageAmount1 As Decimal
        Dim decWageAmount2 As Decimal
        Dim decMaxAmountOfEE As Decimal
        Dim decWageAmount As Decimal
        Dim decWBMaxOfEE As Decimal
        Dim decWBMaxOfER As Decimal

        Dim strFEIN As String
        Dim bPayoff As Boolean
        Dim htReported As New Hashtable

        fg1.Clear(ClearFlags.Content)
        fg1.Rows.Count = 0

        fg2.Clear(ClearFlags.Content)
        fg2.Rows.Count = 0

        ' Payroll and wage tables span January 1 of g_Year through the quarter end, so payrolls
        ' from earlier quarters are present to fill the yearly cap before in-quarter pay is
        ' counted.
        Dim datFirstDateOfYear As New Date(g_Year, 1, 1)


        strQuery = String.Empty
        strQuery = "SELECT *, '0' as PrevQtrFactor FROM tblPayroll WHERE (((tblPayroll.StartDate)>= '" + datFirstDateOfYear.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + _
                   "')  AND ((tblPayroll.UIFactor)= '5') AND  ((tblPayroll.Type)= 'EI') AND (tblPayroll.StartDate <= '" + datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + _
                   "') and DateToDelete is null) order by tblPayroll.CompanyName,tblPayroll.FEIN,tblPayroll.StartDate "


        dtCode = QueryDatabaseForTable(SQL_PAYROLL_SELECTION_TABLE + "tblPayroll", strQuery)

        strQuery = "SELECT *, '0' as PrevQtrFactor FROM tblWages WHERE ((tblWages.PayrollDate >= '" + datFirstDateOfYear.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + _
                   "' AND tblWages.PayrollDate <= '" + datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + "')) order by tblWages.PayrollDate"

        dtQtr = QueryDatabaseForTable(SQL_WAGES_SELECTION_TABLE + "tblWages", strQuery)

        strQuery = SQL_SS_TABLE
        dtWages = QueryDatabaseForTable("tblSS", strQuery)

        strQuery = SQL_MAX_TABLE
        dtCurrentQuarterWage = QueryDatabaseForTable("tblMAX", strQuery)

        strQuery = SQL_PREV_MAX_TABLE

        dtPrevQuarterWage = QueryDatabaseForTable("tblPrevMAX", strQuery)

        bPrevQuarterPayroll = False
        bPayoff = False
        strSelect = String.Empty
        strFEIN = String.Empty
        decWageAmount1 = 0
        decWBMaxOfEE = 0
        decWBMaxOfER = 0
        decWageAmount2 = 0
        decWageAmount = 0

        Dim decMT As Decimal = 0

        ' Setup value 3 for g_Year and the state is the per-employee yearly cap that every wage
        ' total below is measured against.
        decMaxAmountOfEE = GetStateSetupInfo(g_Year, strDev, 3)


        Dim oSecurityManager As New MainSecurityManager()

        strQuery = "SELECT tblWages.LineNumber, tblWages.StartDate, tblWages.BadgeNumber, tblWages.FEIN, tblWages.CompanyCode, tblWages.PayrollDate, tblWages.PayrollNumber, tblWages.SequenceNumber, tblWages.TaxCode, tblWages.Amount, tblWages.Hours, tblWages.SSA, tblWages.State, tblWages.County, tblWages.City, tblWages.School, tblWages.UIFactor, tblWages.Type, tblWages.EnterDate, tblWages.AddUser, tblWages.AddDate, tblWages.ChangeUser, tblWages.ChangeDate, tblWages.Periodcode, tblWages.PeriodID, tblWages.Exported, tblWages.ExportedWage, tblWages.ExportedDate, tblWages.ExportedRecord  " + _
                   "FROM tblWages " + _
                   "WHERE ((tblWages.PayrollDate >= '" + datQuarterFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + _
                   "' AND tblWages.PayrollDate <= '" + datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + "')) order by tblWages.PayrollDate"

        conn = New SqlCeConnection(g_strConnectionString)

        Try
            comm = New SqlCeCommand(strQuery, conn)

            Try
                conn.Open()

                Try

                    ' There is one pass per wage line of the quarter. The employee row is found by
                    ' LineNumber in tblPrevMAX and skipped when it is absent, belongs to another
                    ' state or was already reported.
                    Using dr As SqlCeDataReader = comm.ExecuteReader()

                        Do While dr.Read()
                            strSelect = "LineNumber = " + dr("LineNumber").ToString
                            drEmp = dtPrevQuarterWage.Select(strSelect)

                            If drEmp.Length <> 0 Then
                                ' htReported is keyed on the badge, so only the first qualifying
                                ' wage line of an employee runs this block. The badge's whole
                                ' year-to-date is summed at once, and later lines for the same
                                ' badge would otherwise add duplicate rows and totals.
                                If drEmp(0)(51) = strDev AndAlso Not htReported.ContainsKey(dr("BadgeNumber").ToString) Then
                                    htReported(dr("BadgeNumber").ToString) = True

                                    ' Per-employee accumulators restart here: decWBMaxOfEE holds
                                    ' wages counted toward the cap, decWBMaxOfER the in-quarter
                                    ' part that fell under it, and decWageAmount2 all in-quarter
                                    ' wages.
                                    decWBMaxOfEE = 0
                                    decWBMaxOfER = 0
                                    decWageAmount2 = 0
                                    strFEIN = CType(IIf(Not IsDBNull(drEmp(0)(4)), drEmp(0)(4), ""), String)

                                    strSelect = "Badge = " + dr("BadgeNumber").ToString

                                    drCurrentQuarterWage = dtCode.Select(strSelect, "")
                                    ' A DBNull in column 62 counts as no payoff. When payoff is
                                    ' set, every wage line is counted regardless of its code's
                                    ' flags.
                                    If Not IsDBNull(drEmp(0)(62)) Then
                                        bPayoff = drEmp(0)(62)
                                    Else
                                        bPayoff = False
                                    End If

                                    ' Each payroll row for the badge is matched to its wage lines
                                    ' by SeqNo. decWageAmount1 totals only the lines that qualify
                                    ' for that one payroll.
                                    For i As Integer = 0 To drCurrentQuarterWage.GetUpperBound(0)

                                        strSelect = "SeqNo = " + drCurrentQuarterWage(i)(0).ToString

                                        drWage = dtQtr.Select(strSelect, "")
                                        decWageAmount1 = 0

                                        For j As Integer = 0 To drWage.GetUpperBound(0)

                                            ' Column 20 of the wage line picks the code table:
                                            ' when true, the code is looked up in tblSS and column
                                            ' 5 decides; otherwise tblMAX is used. In both cases
                                            ' column 19 of the employee row must be true for
                                            ' anything to count. If no code row matches, index 0
                                            ' throws and the Catch below ends the whole read loop.
                                            If drWage(j)(20) Then

                                                strSelect = "Code = " + drWage(j)(19).ToString

                                                drPQWage = dtWages.Select(strSelect)

                                                If drEmp(0)(19) AndAlso (bPayoff Or drPQWage(0)(5)) Then
                                                    decWageAmount1 = decWageAmount1 + drWage(j)(11)

                                                End If

                                            Else

                                                strSelect = "Code = " + drWage(j)(19).ToString
                                                drPQWage = dtCurrentQuarterWage.Select(strSelect)
                                                ' A tblMAX column 1 of 2 gives False and any other
                                                ' value gives True. The line counts only when column
                                                ' 7 equals that flag, unless payoff is set.
                                                bPrevQuarterPayroll = IIf(drPQWage(0)(1) = 2, False, True)

                                                If drEmp(0)(19) AndAlso (bPayoff Or drPQWage(0)(7) = bPrevQuarterPayroll) Then

                                                    decWageAmount1 = decWageAmount1 + drWage(j)(11)

                                                End If


                                            End If

                                        Next

                                        ' Payrolls starting before the quarter only raise
                                        ' decWBMaxOfEE, so they use up the cap without appearing
                                        ' in the quarter totals. The result depends on order:
                                        ' earlier payrolls must be visited before in-quarter ones
                                        ' to reduce the room left under the cap.
                                        If drCurrentQuarterWage(i)(3) < datQuarterFirstDay Then
                                            decWBMaxOfEE = decWBMaxOfEE + decWageAmount1
                                        Else
                                            decWageAmount2 = decWageAmount2 + decWageAmount1
                                            If decWageAmount1 > 0 Then

                                                ' Once the cap is reached, nothing more is added to
                                                ' decWBMaxOfER. Example with a cap of 10,000: 8,000
                                                ' before the quarter and 3,000 in it gives
                                                ' decWBMaxOfER 2,000 and decWBMaxOfEE 10,000. The
                                                ' row then shows 3,000 in column 3 and 1,000 above
                                                ' the cap in column 4.
                                                If decWBMaxOfEE >= decMaxAmountOfEE Then

                                                Else
                                                    If decWBMaxOfEE + decWageAmount1 <= decMaxAmountOfEE Then
                                                        decWBMaxOfER = decWBMaxOfER + decWageAmount1
                                                        decWBMaxOfEE = decWBMaxOfEE + decWageAmount1
                                                    Else
                                                        decWBMaxOfER = decWBMaxOfER + (decMaxAmountOfEE - decWBMaxOfEE)
                                                        decWBMaxOfEE = decWBMaxOfEE + (decMaxAmountOfEE - decWBMaxOfEE)
                                                    End If
                                                End If

                                            End If
                                        End If

                                    Next

                                    ' An employee is listed when in-quarter wages or the capped
                                    ' part are positive. Column 3 is the quarter's wages and
                                    ' column 4 is the part above the cap.
                                    If (decWageAmount2 > 0) Or (decWBMaxOfER > 0) Then
                                        ' fg1 takes the first 12 employees, since its row count
                                        ' starts at 0. From the thirteenth employee on, rows go to
                                        ' fg2 and its totals go to keys 2 and 3 instead of 0 and
                                        ' 1.
                                        If (fg1.Rows.Count >= 12) Then
                                            fg2.Rows.Add()
                                            ' The FEIN stored in tblPrevMAX is decrypted with
                                            ' g_MSGText before display; an empty value leaves
                                            ' column 1 blank.
                                            If strFEIN.Length > 0 Then
                                                fg2(fg2.Rows.Count - 1, 1) = oSecurityManager.StringDecrypt(strFEIN, g_MSGText)
                                            End If

                                            fg2(fg2.Rows.Count - 1, 2) = drEmp(0)(2) & " " & drEmp(0)(1)
                                            fg2(fg2.Rows.Count - 1, 3) = FormatNumber(decWageAmount2, 2)
                                            fg2(fg2.Rows.Count - 1, 4) = FormatNumber((decWageAmount2 - decWBMaxOfER), 2)

                                            htTotalWages(2) += decWageAmount2
                                            htTotalWages(3) += (decWageAmount2 - decWBMaxOfER)

                                        Else
                                            fg1.Rows.Add()
                                            If strFEIN.Length > 0 Then
                                                fg1(fg1.Rows.Count - 1, 1) = oSecurityManager.StringDecrypt(strFEIN, g_MSGText)
                                            End If

                                            fg1(fg1.Rows.Count - 1, 2) = drEmp(0)(2) & " " & drEmp(0)(1)
                                            fg1(fg1.Rows.Count - 1, 3) = FormatNumber(decWageAmount2, 2)
                                            fg1(fg1.Rows.Count - 1, 4) = FormatNumber((decWageAmount2 - decWBMaxOfER), 2)

                                            htTotalWages(0) += decWageAmount2
                                            htTotalWages(1) += (decWageAmount2 - decWBMaxOfER)
                                        End If


                                    End If


                                End If
                            End If
                        Loop

                    End Using


                Catch ex As Exception

                Finally
                    ' Closing here runs whether or not the loop failed. An exception inside the
                    ' loop is caught without rethrow, so rows and totals added before it stay in
                    ' place.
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
