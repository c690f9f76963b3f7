' Builds a quarterly grid of per-employee amounts, each capped by a yearly limit taken from the
' state setup. Several tables are loaded into memory first: quarterly info and income rows from 1
' January of the setup year through the quarter's last day, employee names, all quarterly info
' rows, and codes with fk_codes_id '10'. An hours query then yields each employee with pay periods
' ending inside the quarter. The employee must also match a setup row for the current state.
' Amounts dated before the quarter only use up the cap. Amounts inside the quarter add to the
' quarter total, and the part still under the cap is counted separately. Each employee with a
' positive result gets one grid row, and the quarter total is added to the caller's
' decTotalAmount.
Imports System.Data.SqlServerCe

Module Module_FL


    ''' <summary>
    ''' decTotalAmount is only added to, never reset, so the caller must set its starting value.
    ''' </summary>
    Friend Sub RetrieveRT6A_Infomation(ByRef fg1 As C1.Win.C1FlexGrid.C1FlexGrid, ByRef decTotalAmount As Decimal, ByVal datQuarterFirstDay As Date, ByVal datQuarterLastDay As Date)
        Dim strState As String
        Dim strQuery As String

        Dim rowEmployees() As DataRow
        Dim rowQuarterInfo() As DataRow
        Dim rowIncomeInfo() As DataRow
        Dim rowSetupInfo() As DataRow

        Dim datYearFirstDay As Date

        Dim dtblQuarterlyInfo As DataTable

        Dim dtblQuarterlyIndividualInfo As DataTable

        Dim dtblQuarterlyIncome As DataTable

        Dim dtblAggregate As DataTable

        Dim decFlAmount As Decimal

        Dim decFlTotalAmount As Decimal

        Dim decFlPrevTotalAmount As Decimal

        Dim decFlPrevAmount As Decimal

        Dim decFlPrevPaidAmount As Decimal

        Dim decFlMonthlyConsiderAmount As Decimal

        Dim intEachEmployee As Integer

        Dim intEachIncome As Integer

        Dim blnFound As Boolean

        Dim decStateSetupMaxAmountLimit As Decimal

        Dim objSecurity As WELSANOR.MainSecurityManager

        strState = Utility.g_strState

        fg1.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)

        ' Unlike a grid that keeps a header row, this one is cut to zero rows, so the first
        ' employee row added has index 0.
        fg1.Rows.Count = 0

        datYearFirstDay = New Date(Utility.g_Year, 1, 1)

        strQuery = String.Empty

        ' Dates are inlined as yyyy-MM-dd text, so the query text does not follow the current
        ' culture's date format.
        strQuery = "SELECT id,employee_id,state,municipality,first_quarter,second_quarter,third_quarter,fourth_quarter," & _
                   "whaleout,previous_year_excess_amount,effective_date FROM employee_quarterly_info WHERE effective_date>='" & _
                   datYearFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & _
                   "' AND effective_date<='" & datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"

        dtblQuarterlyInfo = Module_DataTable.QueryDatabaseForTable("dtblQuarterlyIndividualInfo", strQuery)

        strQuery = "SELECT id,employee_id,state,total_wage_amount,effective_date FROM employee_quarterly_info_income WHERE effective_date>='" & _
                      datYearFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & _
                      "' AND effective_date<='" & datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' ORDER BY effective_date"

        ' effective_date ordering matters because the cap below is used up in date order.
        dtblQuarterlyIncome = Module_DataTable.QueryDatabaseForTable("dtblQuarterlyIncome", strQuery)

        strQuery = "SELECT id,employee_id,firstname,middlename,lastname,EE_Number " & _
                  "FROM codes_state_zip_portions"

        dtblQuarterlyIndividualInfo = Module_DataTable.QueryDatabaseForTable("dtblQuarterlyIndividualInfo", strQuery)


        strQuery = "SELECT id,employee_id,state,first_quarter,second_quarter," & _
              "third_quarter,fourth_quarter," & _
              "previous_year_excess_amount FROM employee_quarterly_info"

        dtblAggregate = Module_DataTable.QueryDatabaseForTable("dtblAggregate", strQuery)

        strQuery = "SELECT codes.*, 0 as sortorder FROM codes WHERE fk_codes_id='10'"

        Dim dtblPaidMonthSetup As DataTable

        dtblPaidMonthSetup = Module_DataTable.QueryDatabaseForTable("dtblPaidMonthSetup", _
                                                                strQuery)


        Dim blnPreviousQuarterExcess As Boolean

        Dim strEmployeeID As String

        Dim strEmployeeIncomeID As String

        Dim strMSGCode As String

        blnFound = False
        blnPreviousQuarterExcess = False
        strEmployeeID = String.Empty
        strEmployeeIncomeID = String.Empty
        decFlMonthlyConsiderAmount = 0D
        decFlPrevPaidAmount = 0D
        decFlPrevAmount = 0D
        decFlPrevTotalAmount = 0D
        decFlTotalAmount = 0D
        decFlAmount = 0D

        ' This value is used below as the cap on the running total for each employee.
        decStateSetupMaxAmountLimit = Module_Main.GetStateSetupInfo(Utility.g_Year, strState, 2)

        objSecurity = New WELSANOR.MainSecurityManager

        ' Only employee_id is read from this result. The summed hours and latest end date are not
        ' used, so the query only decides which employees are visited.
        strQuery = "SELECT SUM(paid_hours),employee_id,MAX(pay_period_end_date) FROM employee_payroll_info_hours WHERE pay_period_end_date>='" & datQuarterFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & _
                     "' AND pay_period_end_date<='" & datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' GROUP BY employee_id"

        Using objConnection As New SqlCeConnection(Utility.g_strConnectionString)

            Using objCommand As New SqlCeCommand(strQuery, objConnection)

                objConnection.Open()
                Try
                    Using objDataReader As SqlCeDataReader = objCommand.ExecuteReader

                        Do While objDataReader.Read ' Read all available data

                            strEmployeeID = "employee_id='" & objDataReader.Item("employee_id").ToString & "'"

                            ' Employees with no setup row, or whose column 51 differs from the
                            ' current state, are skipped with no grid row.
                            rowEmployees = dtblPaidMonthSetup.Select(strEmployeeID)

                            If rowEmployees.Length <> 0 Then
                                If rowEmployees(0)(51) = strState Then
                                    ' The running totals and the excess flag are reset for each
                                    ' employee, so nothing carries over from the previous
                                    ' employee.
                                    decFlMonthlyConsiderAmount = 0D
                                    decFlPrevTotalAmount = 0D
                                    decFlTotalAmount = 0D
                                    blnPreviousQuarterExcess = False
                                    ' A DBNull code becomes an empty string, and then the grid
                                    ' cell in column 1 is left blank.
                                    strMSGCode = IIf(Not IsDBNull(rowEmployees(0)(4)), rowEmployees(0)(4), "")

                                    strEmployeeIncomeID = "employee_id='" & objDataReader.Item("employee_id").ToString & "'"

                                    ' The quarterly info rows are walked in ascending
                                    ' effective_date order, and each one's date decides below
                                    ' whether its amount is before or inside the quarter.
                                    rowIncomeInfo = dtblQuarterlyInfo.Select(strEmployeeIncomeID, "effective_date ASC")


                                    ' blnPreviousQuarterExcess is set only when column 62 holds a
                                    ' value. Otherwise it stays False, as reset above for each
                                    ' employee.
                                    If Not IsDBNull(rowEmployees(0)(62)) Then blnPreviousQuarterExcess = rowEmployees(0)(62)

                                    For intEachEmployee = 0 To rowIncomeInfo.GetUpperBound(0)

                                        ' Income rows are matched to this info row's id through
                                        ' the income table's employee_id column.
                                        strEmployeeIncomeID = "employee_id='" & rowIncomeInfo(intEachEmployee)(0).ToString & "'"

                                        rowQuarterInfo = dtblQuarterlyIncome.Select(strEmployeeIncomeID, "effective_date")

                                        ' decFlAmount is reset for each info row, so it holds only
                                        ' that row's income sum.
                                        decFlAmount = 0D

                                        For intEachIncome = 0 To rowQuarterInfo.GetUpperBound(0)

                                            ' The income row's column 20 chooses which table
                                            ' supplies the extra condition: the employee-name
                                            ' table or the aggregate table.
                                            If CBool(rowQuarterInfo(intEachIncome)(20)) Then

                                                strEmployeeIncomeID = "id='" & rowQuarterInfo(intEachIncome)(19).ToString & "'"

                                                rowSetupInfo = dtblQuarterlyIndividualInfo.Select(strEmployeeIncomeID)

                                                ' The amount counts only when the setup row's column
                                                ' 19 is true and either the excess flag or column 5
                                                ' of the matched row holds.
                                                If CBool(rowEmployees(0)(19)) AndAlso CBool(blnPreviousQuarterExcess Or rowSetupInfo(0)(5)) Then

                                                    decFlAmount = decFlAmount + rowQuarterInfo(intEachIncome)(11)

                                                End If
                                            Else

                                                strEmployeeIncomeID = "id='" & rowQuarterInfo(intEachIncome)(19).ToString & "'"

                                                rowSetupInfo = dtblAggregate.Select(strEmployeeIncomeID)

                                                ' blnFound is False when column 1 of the matched
                                                ' aggregate row equals 2 and True otherwise. It is
                                                ' then compared with column 7 of that row.
                                                blnFound = IIf(rowSetupInfo(0)(1) = 2, False, True)

                                                If CBool(rowEmployees(0)(19)) AndAlso CBool(blnPreviousQuarterExcess Or rowSetupInfo(0)(7) = blnFound) Then

                                                    decFlAmount = decFlAmount + rowQuarterInfo(intEachIncome)(11)

                                                End If
                                            End If

                                        Next

                                        ' Column 10 of the info row is effective_date. Rows dated
                                        ' before the quarter's first day only raise the prior
                                        ' total, with no cap applied.
                                        If rowIncomeInfo(intEachEmployee)(10) < datQuarterFirstDay Then
                                            decFlPrevTotalAmount = decFlPrevTotalAmount + decFlAmount

                                        Else

                                            decFlTotalAmount = decFlTotalAmount + decFlAmount

                                            If decFlAmount > 0D Then
                                                ' The cap applies to the prior total plus everything
                                                ' already counted this quarter. With a limit of 7000
                                                ' and 6000 used, an amount of 1500 counts only 1000
                                                ' and the total stops at 7000, and any later amount
                                                ' counts nothing. An amount of 500 with 2000 used
                                                ' counts in full.
                                                If decFlPrevTotalAmount >= decStateSetupMaxAmountLimit Then
                                                ElseIf decFlPrevTotalAmount + decFlAmount <= decStateSetupMaxAmountLimit Then
                                                    decFlMonthlyConsiderAmount = decFlMonthlyConsiderAmount + decFlAmount
                                                    decFlPrevTotalAmount = decFlPrevTotalAmount + decFlAmount
                                                Else
                                                    decFlMonthlyConsiderAmount = decFlMonthlyConsiderAmount + (decStateSetupMaxAmountLimit - decFlPrevTotalAmount)
                                                    decFlPrevTotalAmount = decFlPrevTotalAmount + (decStateSetupMaxAmountLimit - decFlPrevTotalAmount)
                                                End If
                                            End If

                                        End If

                                    Next

                                    ' A row is written when either the quarter total or the capped
                                    ' amount is positive, so employees with no amounts in range
                                    ' produce no row.
                                    If decFlTotalAmount > 0D Or decFlMonthlyConsiderAmount > 0D Then
                                        fg1.Rows.Add()
                                        If strMSGCode.Length > 0 Then fg1.Item(fg1.Rows.Count - 1, 1) = objSecurity.StringDecrypt(strMSGCode, Module_MSG.g_MSGText)
                                        fg1.Item(fg1.Rows.Count - 1, 2) = rowEmployees(0)(1) & ""
                                        fg1.Item(fg1.Rows.Count - 1, 3) = rowEmployees(0)(2) & ""
                                        fg1.Item(fg1.Rows.Count - 1, 4) = rowEmployees(0)(3) & ""
                                        ' FormatNumber gives two decimals in current-culture text,
                                        ' e.g. 1500 becomes "1,500.00" where a comma separates
                                        ' groups.
                                        fg1.Item(fg1.Rows.Count - 1, 5) = FormatNumber(decFlTotalAmount, 2)
                                        fg1.Item(fg1.Rows.Count - 1, 6) = FormatNumber(decFlMonthlyConsiderAmount, 2)

                                        ' Only the uncapped quarter total goes into the caller's
                                        ' sum; the capped amount appears only in the grid.
                                        decTotalAmount = decTotalAmount + decFlTotalAmount

                                    End If
                                End If

                            End If

                        Loop

                    End Using

                Catch objException As Exception
                Finally
                    ' The empty Catch ends the read silently on error. Rows added and totals
                    ' summed up to that point remain, and the connection is still closed.
                    objConnection.Close()
                End Try
            End Using

        End Using

    End Sub


End Module
