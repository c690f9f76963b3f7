' Fills C1FlexGrid grids for three database-maintenance lists: employee childcare incomes, pay
' history and deduction history, each read from the local SQL Server CE database through
' g_strConnectionString. Every routine first empties the grid and cuts it back to one row. It then
' streams records through a data reader and appends one grid row for each record that passes a
' NULL-based filter, writing cells by fixed column index. The pay and deduction lists cover a
' fiscal year given as text, from 1 April of that year to 1 April of the next. They take employee
' names from an Employee table loaded in memory first. A read error shows a message box and leaves
' the rows added so far in the grid.
Imports System.Data.SqlServerCe
Imports C1.Win.C1FlexGrid
Module Module_DataBaseMaintenance

    '-------------------------------------------------------------------------------
    '以下Type Table栏目： 1.员工编号（Em_No）| 2.员工姓名 | 3.工资基准
    '-------------------------------------------------------------------------------
    Friend Sub RetrieveEmployeeInfomationForDataBaseMaintenance(ByRef fg As C1FlexGrid)

        '6.Childcare：	Child1Income (月収入 1人目の子供)| Child2Income (月収入 2人目の子供)
        '-------------------------------------------------------------------------------
        fg.Clear(ClearFlags.Content)
        ' Clear with ClearFlags.Content empties the cells but keeps the rows, so this count reset
        ' is what drops the old data rows. New rows are appended after the one row that remains.
        fg.Rows.Count = Utility.g_intOne      ' Remove all existing row
        '-------------------------------------------------------------------------------
        Dim strEmployeeSelectCommand As String = String.Empty
        Dim strEmID As String = String.Empty
        Dim strEmName As String = String.Empty
        '-------------------------------------------------------------------------------
        strEmployeeSelectCommand = "SELECT Emp_No,Dept_No,Emp_Name,ID,Child1Income,Child2Income FROM Pay_Man"
        '-------------------------------------------------------------------------------
        Using sqlConnection As New SqlCeConnection(g_strConnectionString)
            Using sqlCommand As New SqlCeCommand(strEmployeeSelectCommand, sqlConnection)
                Try
                    sqlConnection.Open()
                    Using sqlDataReader As SqlCeDataReader = sqlCommand.ExecuteReader
                        While sqlDataReader.Read
                            ' A record is listed when an income field is empty text. ToString on a
                            ' DBNull gives an empty string, so NULL incomes also qualify. Or does
                            ' not short-circuit, so every operand is evaluated.
                            If sqlDataReader("Child1Income").ToString.Length = 0 Or _
                               sqlDataReader("Child2Income").ToString.Length = 0 Or _
                               sqlDataReader("Child2Income").ToString.Length = 0 Then

                                ' The display text is Dept_No, then Emp_No in brackets, then
                                ' Emp_Name; for example, department 10 and employee 205 give
                                ' "10[205]" followed by the name. Column 2 receives the bare
                                ' Emp_No.
                                strEmID = sqlDataReader("Dept_No").ToString() + "[" + sqlDataReader("Emp_No").ToString() + "]" + sqlDataReader("Emp_Name").ToString()
                                strEmName = sqlDataReader("Emp_No").ToString()

                                ' Add one row
                                fg.Rows.Add()
                                ' Rows.Count - 1 is the index of the row just appended, so each
                                ' record's cells go into its own new row.
                                fg(fg.Rows.Count - 1, Utility.g_intOne) = strEmID
                                fg(fg.Rows.Count - 1, Utility.g_intTwo) = strEmName

                                '工資基準  
                                fg(fg.Rows.Count - 1, 3) = sqlDataReader("Child1Income").ToString()
                                fg(fg.Rows.Count - 1, 4) = sqlDataReader("Child2Income").ToString()
                                fg(fg.Rows.Count - 1, 5) = sqlDataReader("Child2Income").ToString()
                                ' ID is stored as the raw reader value, not as text, so a NULL ID
                                ' lands in the cell as DBNull.
                                fg(fg.Rows.Count - 1, 6) = sqlDataReader("ID")

                            End If
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                Finally
                    sqlConnection.Close()
                End Try
            End Using
        End Using

    End Sub

    '----------------------------------------------------------------------------------------
    '以下Type Table栏目： 1.入金元帳(Displayed Column)		| 2.員人員番号（Em_ID 包含在 Tag內) | 3.員人員名 | 4.査定月 (包含在 Tag內) | 5.本年度総支給額 | 6.その他支給額1(為替差益(非課税)) | 7.その他支給額2(所属長等見舞金(非課税))
    '-------------------------------------------------------------------------------
    Friend Sub RetrievePayInfomationForDataBaseMaintenance(ByRef fg As C1FlexGrid, ByVal strYear As String)

        '-------------------------------------------------------------------------------
        fg.Clear(ClearFlags.Content)
        fg.Rows.Count = Utility.g_intOne      ' Remove all existing row
        '-------------------------------------------------------------------------------
        Dim startDate As Date = Date.Parse("04/01/" + strYear, System.Globalization.CultureInfo.InvariantCulture)
        ' Date.Parse runs outside the Try and uses the invariant culture, so "04/01/" + strYear
        ' reads as 1 April whatever the machine's culture. A non-year strYear throws to the
        ' caller.
        Dim endDate As Date = startDate.AddYears(1)
        '-------------------------------------------------------------------------------
        Dim employeeToEmployeeID As DataRow()
        Dim strEmployeeSelectCommand As String = String.Empty
        Dim expression As String = String.Empty
        '-------------------------------------------------------------------------------
        ' Retrieve employee detail from the database
        '-------------------------------------------------------------------------------
        ' We want to get all the employee information ordered by code
        strEmployeeSelectCommand = "Select Em_ID,Em_ChineseName from Employee"
        ' Loading all employees once lets each pay record find its name with an in-memory
        ' DataTable.Select instead of a query per row.
        Dim tableEmployeeDetail As DataTable = QueryDatabaseForTable("Employee", strEmployeeSelectCommand)
        '-------------------------------------------------------------------------------
        strEmployeeSelectCommand = "Select HistoryDate, Year_Mon, Em_No, Other_Pay1, Other_Pay2,TaxReason, change_reason, Retire_date, Title_ID From Pay_Basic Where Pay_Basic.HistoryDate > '" + startDate.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + "' And Pay_Basic.HistoryDate < '" + endDate.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + "'"
        Dim dtPay_Basic As DataTable = QueryDatabaseForTable("Pay_Basic", strEmployeeSelectCommand)
        '-------------------------------------------------------------------------------

        Using sqlConnection As New SqlCeConnection(g_strConnectionString)
            ' This runs the Pay_Basic query text built just above. Both date bounds are exclusive
            ' and are compared as yyyy-MM-dd text, whatever the current culture.
            Using sqlCommand As New SqlCeCommand(strEmployeeSelectCommand, sqlConnection)
                Try
                    sqlConnection.Open()
                    Using sqlDataReader As SqlCeDataReader = sqlCommand.ExecuteReader
                        While sqlDataReader.Read
                            ' A pay record is listed when any one of Year_Mon, change_reason or
                            ' Retire_date is NULL. Because of this, Year_Mon itself may be missing
                            ' from a listed row.
                            If IsDBNull(sqlDataReader("Year_Mon")) Or IsDBNull(sqlDataReader("change_reason")) Or IsDBNull(sqlDataReader("Retire_date")) Then
                                ' Add one row
                                fg.Rows.Add()
                                fg(fg.Rows.Count - 1, 1) = sqlDataReader("HistoryDate").ToString
                                fg(fg.Rows.Count - 1, 2) = sqlDataReader("Em_No").ToString

                                ' The filter compares Em_ID with the Em_No text unquoted; Em_No
                                ' 205 gives "Em_ID = 205". A value that does not parse in the
                                ' filter syntax makes Select throw, which ends the fill through
                                ' the Catch.
                                expression = "Em_ID = " + sqlDataReader("Em_No").ToString
                                employeeToEmployeeID = tableEmployeeDetail.Select(expression)
                                ' With no matching employee, column 3 stays blank; when several
                                ' employees match, the first one's name is used.
                                If Not employeeToEmployeeID.Length = 0 Then
                                    fg(fg.Rows.Count - 1, 3) = employeeToEmployeeID(0)("Em_ChineseName").ToString()
                                End If

                                ' Optional fields are written only when present, so a NULL leaves
                                ' its cell empty rather than showing text.
                                If Not IsDBNull(sqlDataReader("Year_Mon")) Then
                                    fg(fg.Rows.Count - 1, 4) = sqlDataReader("Year_Mon").ToString()
                                End If

                                If Not IsDBNull(sqlDataReader("Other_Pay1")) Then
                                    fg(fg.Rows.Count - 1, 5) = sqlDataReader("Other_Pay1").ToString()
                                End If

                                If Not IsDBNull(sqlDataReader("Other_Pay2")) Then
                                    fg(fg.Rows.Count - 1, 6) = sqlDataReader("Other_Pay2").ToString()
                                End If

                                ' AndAlso stops before the comparison when TaxReason is NULL, so
                                ' the late-bound compare with 2 only sees real values. Any other
                                ' value, or NULL, writes an explicit empty string to column 7.
                                If Not IsDBNull(sqlDataReader("TaxReason")) AndAlso sqlDataReader("TaxReason") = 2 Then
                                    fg(fg.Rows.Count - 1, 7) = "甲"
                                Else
                                    fg(fg.Rows.Count - 1, 7) = ""
                                End If

                                ' Title_ID goes in as the raw reader value, the same way ID does
                                ' in the childcare list.
                                fg(fg.Rows.Count - 1, 8) = sqlDataReader("Title_ID")
                            End If

                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                Finally
                    sqlConnection.Close()
                End Try
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Lists PayCal_Basic records for the fiscal year that have no Retire_date. Each row shows the
    ''' date, employee number and name, Deduct1, a label for change_reason, a tax mark, and
    ''' HistoryDate again as a raw value in column 7.
    ''' </summary>
    Friend Sub RetrieveDeductionInfomationForDataBaseMaintenance(ByRef fg As C1FlexGrid, ByVal strYear As String)

        '1.退職日  
        '-------------------------------------------------------------------------------
        fg.Clear(ClearFlags.Content)
        fg.Rows.Count = Utility.g_intOne      ' Remove all existing row
        '-------------------------------------------------------------------------------
        Dim startDate As Date = Date.Parse("04/01/" + strYear, System.Globalization.CultureInfo.InvariantCulture)
        ' Same invariant-culture parsing as the pay list. A bad strYear throws before the Try.
        Dim endDate As Date = startDate.AddYears(1)
        '-------------------------------------------------------------------------------
        Dim employeeToEmployeeID As DataRow()
        Dim strEmployeeSelectCommand As String = String.Empty
        Dim expression As String = String.Empty
        ' This holds the change_reason value as read, so it is fetched once and then tested
        ' against both reason codes.
        Dim strIncomeReason As Object
        '-------------------------------------------------------------------------------
        ' Retrieve employee detail from the database
        '-------------------------------------------------------------------------------
        ' We want to get all the employee information ordered by code
        strEmployeeSelectCommand = "Select Em_ID,Em_ChineseName from Employee"
        Dim tableEmployeeDetail As DataTable = QueryDatabaseForTable("Employee", strEmployeeSelectCommand)
        '-------------------------------------------------------------------------------
        strEmployeeSelectCommand = "Select HistoryDate, change_reason, Emp_No, Deduct1, Deduct2, Retire_date, TaxReason From PayCal_Basic Where HistoryDate > '" + startDate.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + "' And HistoryDate < '" + endDate.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) + "'"
        Dim dtPay_Basic As DataTable = QueryDatabaseForTable("PayCal_Basic", strEmployeeSelectCommand)
        '-------------------------------------------------------------------------------
        Using sqlConnection As New SqlCeConnection(g_strConnectionString)
            ' This runs the PayCal_Basic query text just built, with exclusive date bounds
            ' compared as yyyy-MM-dd text.
            Using sqlCommand As New SqlCeCommand(strEmployeeSelectCommand, sqlConnection)
                Try
                    sqlConnection.Open()
                    Using sqlDataReader As SqlCeDataReader = sqlCommand.ExecuteReader
                        While sqlDataReader.Read
                            ' Only the Retire_date test filters here, unlike the pay list, which
                            ' also admits NULL Year_Mon or change_reason.
                            If IsDBNull(sqlDataReader("Retire_date")) Then
                                ' Add one row
                                fg.Rows.Add()
                                fg(fg.Rows.Count - 1, 1) = sqlDataReader("HistoryDate").ToString
                                fg(fg.Rows.Count - 1, 2) = sqlDataReader("Emp_No").ToString

                                ' This builds the same unquoted Em_ID filter as in the pay list,
                                ' now from Emp_No, with the same first-match rule.
                                expression = "Em_ID = " + sqlDataReader("Emp_No").ToString
                                employeeToEmployeeID = tableEmployeeDetail.Select(expression)
                                If Not employeeToEmployeeID.Length = 0 Then
                                    fg(fg.Rows.Count - 1, 3) = employeeToEmployeeID(0)("Em_ChineseName").ToString()
                                End If

                                If Not IsDBNull(sqlDataReader("Deduct1")) Then
                                    fg(fg.Rows.Count - 1, 4) = sqlDataReader("Deduct1").ToString()
                                End If

                                ' change_reason 20 writes "2号該当" and 21 writes "3号該当" to column 5.
                                ' Any other code, or NULL, leaves the cell blank.
                                strIncomeReason = sqlDataReader("change_reason")
                                If Not IsDBNull(strIncomeReason) AndAlso strIncomeReason = 20 Then
                                    fg(fg.Rows.Count - 1, 5) = "2号該当"
                                ElseIf Not IsDBNull(strIncomeReason) AndAlso strIncomeReason = 21 Then
                                    fg(fg.Rows.Count - 1, 5) = "3号該当"
                                End If


                                ' As in the pay list, only TaxReason 2 gets the mark, and every
                                ' other case gets an empty string.
                                If Not IsDBNull(sqlDataReader("TaxReason")) AndAlso sqlDataReader("TaxReason") = 2 Then
                                    fg(fg.Rows.Count - 1, 6) = "甲"
                                Else
                                    fg(fg.Rows.Count - 1, 6) = ""
                                End If

                                ' Column 7 holds the raw HistoryDate value, alongside its text
                                ' form in column 1.
                                fg(fg.Rows.Count - 1, 7) = sqlDataReader("HistoryDate")
                            End If
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                Finally
                    sqlConnection.Close()
                End Try
            End Using
        End Using

    End Sub

End Module
