' Totals the state subject wages for one quarter across employees, capping each employee's amount
' at a yearly limit. It first loads year-to-date lookup tables into memory: company status dates,
' wage rows for the state, state subject-wage rules, payroll status and zero-pay inclusion. It
' then reads the quarter's selected employees from a SQL Server Compact reader and filters those
' tables with DataTable.Select. For each employee, wage rows that pass the inclusion tests are
' summed per month. Months effective before the quarter only use up the limit, while later months
' add to the total until the limit is reached.
Imports System.Data.SqlServerCe

Partial Module Module_Calculation

    Friend Function GetStateSubjestWagesForFML(ByVal datQuarterFirstDay As Date, _
                                               ByVal datQuarterLastDay As Date, _
                                               ByVal strState As String, _
                                               Optional ByVal dblLimitMaxSubjectWages As Decimal = Decimal.Zero, _
                                               Optional ByVal strEmployeeID As String = Nothing) As Decimal

        Const NO_EMPLOYEES As Decimal = 0D
        Const NO_WAGES As Decimal = 0D

        Dim dblTotalStateSubjectWages As Decimal = NO_WAGES
        Dim dblMonthSubjectWages As Decimal = NO_WAGES
        Dim dblRestOfSubjectWages As Decimal = NO_WAGES
        Dim dblTotalSubjectWagesEEAll As Decimal = NO_WAGES
        Dim blnLimtOfSubjectWagesFirst As Boolean = True
        ' Queries start on January 1 of the quarter's year so that earlier quarters can count
        ' toward the yearly limit; for a quarter starting 4/1/2016 this is 1/1/2016.
        Dim datYearBegin As Date = New Date(datQuarterFirstDay.Year, 1, 1)
        Dim datMaxOrgFirstday As Object = Nothing
        Dim datMaxNewFirstday As Object = Nothing

        Try
            Dim strSelect As String = String.Empty

            ' Each resource fragment has its ValueCtrl placeholder replaced by a short date
            ' string, giving a range from the year start to the quarter's last day.
            strSelect = Replace(My.Resources.sql_014, My.Resources.ValueCtrl, datYearBegin.ToShortDateString) & _
                        Replace(My.Resources.sql_015, My.Resources.ValueCtrl, datQuarterLastDay.ToShortDateString)

            ' getting employee company effective date
            Dim dtEmployeeCompanyMax As DataTable = QueryDatabaseForTable(TABLE_NAME_PRDB_OHD9244_EMPLOYEEECOMPANY, strSelect)

            ' Single quotes in the state are doubled so the value stays inside its SQL string
            ' literal.
            strSelect = Replace(My.Resources.sql_020, My.Resources.ValueCtrl, datYearBegin.ToShortDateString) & _
                        Replace(My.Resources.sql_021, My.Resources.ValueCtrl, datQuarterLastDay.ToShortDateString) & _
                        Replace(My.Resources.sql_021_1, My.Resources.ValueCtrl, Replace(strState, "'", "''"))

            ' getting employee current pay rate
            Dim drEmployeeWages As DataTable = QueryDatabaseForTable(TABLE_NAME_CALCULATEDETAILREPORTS2016, strSelect)

            ' the state rule for subject wages
            strSelect = sql_022

            Dim drStateSubjectWages As DataTable = QueryDatabaseForTable(TABLE_NAME_PRMSTRSUI9019_STATESSUBJECTWAGES, strSelect)

            ' get employee status for each month
            strSelect = sql_023

            Dim drEmployeesPayrollStatus As DataTable = QueryDatabaseForTable(TABLE_NAME_WORKINGSTATUSHISTORY, strSelect)

            ' get employee include zeropay months
            strSelect = sql_031

            Dim drEmployeesZeroPayIncludeStatus As DataTable = QueryDatabaseForTable(TABLE_NAME_EMPLOYEEZEROPAY, strSelect)

            ' variables for calculation
            Dim blnMaxSubjectWagesMet As Boolean = False
            Dim blnWithZeroPayStatus As Boolean = False
            Dim strCondition As String = String.Empty

            Dim dblSubjectEEARE_InMonthLoop As Decimal = NO_EMPLOYEES
            Dim dblRestTotalSubjectEE As Decimal = NO_EMPLOYEES
            Dim dblLimitOfSubjectWages As Decimal = NO_WAGES


            ' Fills the CtrlValue1 placeholders with the quarter's first and last day, so the
            ' reader below returns the employees chosen for this quarter.
            strSelect = Replace(sql_032, My.Resources.CtrlValue1, datQuarterFirstDay.ToShortDateString) & _
                        Replace(sql_019, My.Resources.CtrlValue1, datQuarterLastDay.ToShortDateString)

            Using cn As New SqlCeConnection(g_strConnectionString)
                Using cmd As New SqlCeCommand(strSelect, cn)

                    cn.Open()

                    Try
                        ' Each row read is handled as one employee, keyed by
                        ' FIELD_NAME_EMPLOYEEID, and all lookups below filter the tables loaded
                        ' earlier by that ID or by month.
                        Using drSelectedEmployees As SqlCeDataReader = cmd.ExecuteReader
                            With drSelectedEmployees

                                While .Read

                                    ' check if employee has zero pay in the quarter
                                    strCondition = sql_002 & _
                                                   .Item(FIELD_NAME_EMPLOYEEID).ToString

                                    Dim drSingleEmployeeZeroPayIncludeStatus() As DataRow = drEmployeesZeroPayIncludeStatus.Select(strCondition)

                                    ' Employees with no row in the zero-pay inclusion table are
                                    ' skipped and add nothing to the total.
                                    If Not drSingleEmployeeZeroPayIncludeStatus.Length = 0 Then

                                        ' These per-employee accumulators must be reset here, or
                                        ' one employee's used-up limit would carry into the next.
                                        dblLimitOfSubjectWages = NO_WAGES
                                        dblRestTotalSubjectEE = NO_EMPLOYEES

                                        ' get employee working status of each month, for the employee through to the year end till selected quarter last day
                                        strCondition = sql_001 & _
                                                       .Item(FIELD_NAME_EMPLOYEEID).ToString

                                        ' Rows are sorted by the status sort field so months are
                                        ' visited in order; the cap below depends on that order
                                        ' because earlier months use up the limit first.
                                        Dim drEmployeeStatus() As DataRow = dtEmployeeCompanyMax.Select(strCondition, _
                                                                                                        FIELD_NAME_STATUSEFFECTIVEDATESORT)

                                        blnWithZeroPayStatus = False
                                        ' A DBNull flag leaves zero-pay inclusion off; only the
                                        ' first matching row is read.
                                        If Not IsDBNull(drSingleEmployeeZeroPayIncludeStatus(0).Item(FIELD_NAME_WORKSTATUSINCLUDEZEROPAY)) Then blnWithZeroPayStatus = CBool(drSingleEmployeeZeroPayIncludeStatus(0).Item(FIELD_NAME_WORKSTATUSINCLUDEZEROPAY))

                                        ' An employee with no status rows gives an upper bound of
                                        ' -1, so the loop is skipped and the employee adds zero.
                                        For intEmployeeWorksMonthsNum As Integer = 0 To drEmployeeStatus.GetUpperBound(0)

                                            strCondition = sql_033 & drEmployeeStatus(intEmployeeWorksMonthsNum).Item(FIELD_NAME_MONTHNUM).ToString

                                            Dim drMonthStatesSubjectWages As DataRow() = drEmployeeWages.Select(strCondition, FIELD_NAME_MONTHNUM)

                                            ' Reset per month so that each status row's amount is
                                            ' judged on its own against the limit.
                                            dblSubjectEEARE_InMonthLoop = NO_EMPLOYEES
                                            For intStateSubjectWagesNum As Integer = 0 To drMonthStatesSubjectWages.GetUpperBound(0)

                                                ' Rows flagged as meeting the local region are
                                                ' checked against the state rule table; all others
                                                ' are checked against the payroll status table.
                                                If CBool(drMonthStatesSubjectWages(intStateSubjectWagesNum).Item(FIELD_NAME_MEETLOCALREGION)) Then

                                                    ' state rule meets local rule and, the local rule cover the federal rule
                                                    strCondition = sql_034 & _
                                                                   drMonthStatesSubjectWages(intStateSubjectWagesNum).Item(FIELD_NAME_MONTHNUM).ToString

                                                    Dim drStatusInclude_Month() As DataRow = drStateSubjectWages.Select(strCondition)

                                                    ' Only the first row matched for the month is read,
                                                    ' so the month needs at least one matching row. If
                                                    ' it has none, the index fails and the inner Catch
                                                    ' ends the read.
                                                    If Not IsDBNull(drSingleEmployeeZeroPayIncludeStatus(0).Item(FIELD_NAME_EMPLOYEESTATUS)) AndAlso _
                                                       Not IsDBNull(drStatusInclude_Month(0).Item(FIELD_NAME_WORKINGSTATUSINCLUDEID)) Then

                                                        ' A wage row counts when the employee's work status
                                                        ' is included and either the zero-pay flag is set or
                                                        ' the month's rule marks the status as active.
                                                        If CBool(drSingleEmployeeZeroPayIncludeStatus(0).Item(FIELD_NAME_WORKSTATUSINCLUDE)) AndAlso _
                                                           (blnWithZeroPayStatus Or _
                                                            drStatusInclude_Month(0).Item(FIELD_NAME_SELECTEDEMPLOYEESTATUSACTIVE)) Then dblSubjectEEARE_InMonthLoop += drMonthStatesSubjectWages(intStateSubjectWagesNum).Item(FIELD_SUBJECTEEARE_STATE)
                                                    End If
                                                Else

                                                    ' population is not the same as state
                                                    strCondition = sql_035 & drMonthStatesSubjectWages(intStateSubjectWagesNum).Item(FIELD_NAME_MONTHNUM).ToString

                                                    Dim drStatesIncludeStatus() As DataRow = drEmployeesPayrollStatus.Select(strCondition)

                                                    ' A MEETSTATERULE of 2 sets the expected active flag
                                                    ' to False; any other value sets it to True.
                                                    blnMaxSubjectWagesMet = IIf(drStatesIncludeStatus(0).Item(FIELD_NAME_MEETSTATERULE) = 2, _
                                                                                False, _
                                                                                True)

                                                    If Not IsDBNull(drSingleEmployeeZeroPayIncludeStatus(0).Item(FIELD_NAME_EMPLOYEESTATUS)) AndAlso _
                                                       Not IsDBNull(drStatesIncludeStatus(0).Item(FIELD_NAME_SELECTEDEMPLOYEESTATUS)) Then

                                                        ' The row counts when the status's active flag
                                                        ' equals the expected value from above. For example,
                                                        ' with a rule of 2, only inactive statuses count
                                                        ' unless zero-pay inclusion is on.
                                                        If CBool(drSingleEmployeeZeroPayIncludeStatus(0).Item(FIELD_NAME_WORKSTATUSINCLUDE)) AndAlso _
                                                           (blnWithZeroPayStatus Or _
                                                            drStatesIncludeStatus(0).Item(FIELD_NAME_SELECTEDEMPLOYEESTATUSACTIVE) = blnMaxSubjectWagesMet) Then dblSubjectEEARE_InMonthLoop += drMonthStatesSubjectWages(intStateSubjectWagesNum).Item(FIELD_SUBJECTEEARE_STATE)
                                                    End If
                                                End If
                                            Next

                                            ' need to be out of above loop to check effective first day to check the rest of employee status
                                            If drEmployeeStatus(intEmployeeWorksMonthsNum).Item(FIELD_NAME_STATUSEFFECTIVEDATE) < datQuarterFirstDay Then


                                                ' A status effective before the quarter only raises
                                                ' the running amount toward the limit; none of it
                                                ' enters the quarter total.
                                                dblRestTotalSubjectEE += dblSubjectEEARE_InMonthLoop

                                            Else

                                                ' cal first month subject wages, employee status
                                                If dblSubjectEEARE_InMonthLoop > NO_EMPLOYEES Then

                                                    ' Once earlier months have reached the limit,
                                                    ' nothing more is added. With the default limit of
                                                    ' zero, this test is true from the start, so no
                                                    ' quarter wages are added.
                                                    If dblRestTotalSubjectEE >= dblLimitMaxSubjectWages Then

                                                    Else

                                                        ' The whole month fits under the limit. For example,
                                                        ' with a limit of 7000, a prior amount of 5000 and a
                                                        ' month of 1500, the month adds 1500 and the running
                                                        ' amount becomes 6500.
                                                        If dblRestTotalSubjectEE + dblSubjectEEARE_InMonthLoop <= dblLimitMaxSubjectWages Then

                                                            dblLimitOfSubjectWages += dblSubjectEEARE_InMonthLoop
                                                            dblRestTotalSubjectEE += dblSubjectEEARE_InMonthLoop

                                                        Else

                                                            ' Only the remainder up to the limit is added. For
                                                            ' example, with a limit of 7000, a prior amount of
                                                            ' 5000 and a month of 3000, the month adds 2000 and
                                                            ' the running amount becomes exactly 7000.
                                                            dblLimitOfSubjectWages += (dblLimitMaxSubjectWages - dblRestTotalSubjectEE)
                                                            dblRestTotalSubjectEE += (dblLimitMaxSubjectWages - dblRestTotalSubjectEE)
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        Next

                                        ' The employee's capped quarter amount is added to the
                                        ' overall total.
                                        dblTotalStateSubjectWages += dblLimitOfSubjectWages
                                    End If

                                End While
                            End With
                        End Using

                    Catch ex As Exception
                        ' The error is shown to the user and reading stops. Control then falls
                        ' through to return the total gathered up to that point.
                        MsgBox(ex.Message)
                        cn.Close()
                    End Try
                End Using
            End Using

            ' If the inner Catch ran, this is a partial total covering only the employees read
            ' before the error.
            Return dblTotalStateSubjectWages

        Catch ex As Exception

            ' Errors outside the reader, such as failed table loads or connection failures, return
            ' zero instead of a partial amount.
            Return Decimal.Zero

        End Try

    End Function

End Module
