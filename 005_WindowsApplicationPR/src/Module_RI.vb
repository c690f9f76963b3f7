' Builds a quarterly report grid with one row per employee who was paid in the quarter, lives in
' the configured state and has a positive total, and adds each employee's total to a
' caller-supplied sum. Five tables are loaded into memory first: checks, pay lines, pay types,
' pre-tax deductions and employees. A reader over the distinct employee numbers then drives the
' loop. For each employee, the checks are walked, and each check's pay lines are summed according
' to the pay-type or deduction flags. Weeks worked and minutes worked are also totalled.
Imports WindowsApplication_PR.Module_DateTimeFunctions
Module Module_RI
    ''' <summary>
    ''' decTotalAmount is only ever added to and never reset here, so the caller sets its starting
    ''' value; fg1 loses all its previous rows.
    ''' </summary>
    Friend Sub Retrieve_RI_TX_17_Infomation(ByRef fg1 As C1.Win.C1FlexGrid.C1FlexGrid, ByRef decTotalAmount As Decimal, ByVal datQuarterFirstDay As Date, ByVal datQuarterLastDay As Date)
        Dim strABCSel As String
        ' The employees' state is its postal code.
        Dim strState As String = GetStateCode(g_strState)

        Dim dr1() As DataRow
        Dim dr3() As DataRow
        Dim dr4() As DataRow
        Dim dr5() As DataRow

        Dim bFound As Boolean
        Dim bClaimWarranty As Boolean
        Dim strClass As String
        Dim strABC As String
        Dim strName As String
        Dim strColumn14 As String
        Dim decColumn12 As Decimal
        Dim decColumn3 As Decimal
        Dim decColumn13 As Decimal
        Dim lngHours As Long
        Dim i As Integer
        Dim j As Integer
        Dim employeeInfoConnection As SqlServerCe.SqlCeConnection
        Dim employeeInfoCommand As SqlServerCe.SqlCeCommand
        Dim employeeInfoReader As SqlServerCe.SqlCeDataReader
        Dim objEncryption As WELSANOR.MainSecurityManager

        ' Emptying the grid first means Rows.Count - 1 always addresses the row just added for the
        ' current employee.
        fg1.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
        fg1.Rows.Count = 0
        strABCSel = String.Empty

        ' The quarter's payroll checks (their weeks worked in column 10) and their pay lines (pay or
        ' pre-tax deduction by column 20; amount, regular and overtime minutes), the pay types' and
        ' pre-tax deductions' flags by description, and the employees, by the columns of the data
        ' model's tables.
        strABCSel = "SELECT *, CheckDate AS PayDate FROM Main_CheckRegister WHERE CheckType = 2 AND (CheckVoid IS NULL OR CheckVoid = 0) AND CheckDate >= @First AND CheckDate <= @Last"
        ' Voided checks are excluded here, and pay lines are reached only through these check
        ' rows, so lines of a voided check never count even though the pay-line query does not
        ' test CheckVoid.
        Dim dtEmployeeInfoTable As DataTable = QueryQuarterForTable("EmployeeInfoTable", strABCSel, datQuarterFirstDay, datQuarterLastDay)
        strABCSel = "SELECT p.*, p.PostID AS ABC, p.IdDescription AS E3123, p.TotalAmount AS Column09, p.TotalAmount AS Column10, p.RegHours AS Column13A, p.OTHours AS Column13B, c.CheckDate AS PayDate FROM PR_PayInformation p INNER JOIN Main_CheckRegister c ON c.Id = p.PostID WHERE c.CheckType = 2 AND c.CheckDate >= @First AND c.CheckDate <= @Last"
        Dim dtIncomeTable As DataTable = QueryQuarterForTable("IncomeTable", strABCSel, datQuarterFirstDay, datQuarterLastDay)
        strABCSel = "SELECT *, IdDescription AS E3123 FROM PR_PayType"
        Dim dtWHR_IncomeTable As DataTable = Module_DataTable.QueryDatabaseForTable("WHR_IncomeTable", strABCSel)
        strABCSel = "SELECT *, IdDescription AS E3123 FROM PR_PreTaxDeduction"
        Dim dtEmployeeTable As DataTable = Module_DataTable.QueryDatabaseForTable("EmployeeTable", strABCSel)
        strABCSel = "SELECT * FROM PR_EmployeeInfo"
        Dim dtWHR_EmployeeInfoTable As DataTable = Module_DataTable.QueryDatabaseForTable("WHR_EmployeeInfoTable", strABCSel)
        bFound = False
        bClaimWarranty = False
        strABC = String.Empty
        strColumn14 = String.Empty
        strClass = String.Empty
        strName = String.Empty
        decColumn3 = 0
        decColumn12 = 0
        decColumn13 = 0
        lngHours = 0
        objEncryption = New WELSANOR.MainSecurityManager
        ' This employee list does not exclude voided checks; an employee with only voided checks
        ' finds no rows in dr4, totals zero and gets no grid row.
        strABCSel = "SELECT DISTINCT IdEmployee AS EMPNO FROM Main_CheckRegister WHERE CheckType = 2 AND CheckDate >= @First AND CheckDate <= @Last"

        employeeInfoConnection = New SqlServerCe.SqlCeConnection(g_strConnectionString)

        Try
            employeeInfoCommand = New SqlServerCe.SqlCeCommand(strABCSel, employeeInfoConnection)
            employeeInfoCommand.Parameters.AddWithValue("@First", datQuarterFirstDay)
            employeeInfoCommand.Parameters.AddWithValue("@Last", datQuarterLastDay)

            Try
               employeeInfoConnection.Open()

               Try
                  employeeInfoReader = employeeInfoCommand.ExecuteReader()

                  Try
                  '***************** Getting the report data **********************
                  While employeeInfoReader.Read()
                  '****************************************************************
                  strABC = "Id = " + employeeInfoReader("EMPNO").ToString
                  ' An employee number with no employee record is skipped without a row.
                  dr3 = dtWHR_EmployeeInfoTable.Select(strABC)
                  If dr3.Length <> 0 Then
                     If dr3(0).Item(51) = strState Then
                        ' These three accumulators are reset once per employee, while decColumn3
                        ' is reset once per check.
                        decColumn12 = 0
                        lngHours = 0
                        decColumn13 = 0
                        strColumn14 = IIf(Not IsDBNull(dr3(0).Item(4)), dr3(0).Item(4), "")
                        strClass = IIf(Not IsDBNull(dr3(0).Item(1)), dr3(0).Item(1), "") 'Class code
                        strName = IIf(Not IsDBNull(dr3(0).Item(2)), dr3(0).Item(2), "") 'Name
                        strABC = "IdEmployee = " + employeeInfoReader("EMPNO").ToString
                        dr4 = dtEmployeeInfoTable.Select(strABC, "PayDate Desc")
                        bClaimWarranty = False
                        ' A DBNull in column 62 counts as False; when True, every pay line of the
                        ' employee counts regardless of its type or deduction flag, provided
                        ' column 19 is True.
                        If Not IsDBNull(dr3(0).Item(62)) Then
                           bClaimWarranty = dr3(0).Item(62)
                        End If
                        For i = 0 To dr4.GetUpperBound(0)
                           ' Weeks are summed across all of the employee's checks in the quarter
                           ' and rounded up later.
                           If Not IsDBNull(dr4(i).Item(10)) Then decColumn13 += dr4(i).Item(10) 'Column13
                           ' The check's first column is matched against each pay line's ABC,
                           ' which is its PostID.
                           strABC = "ABC=" + dr4(i).Item(0).ToString
                           dr5 = dtIncomeTable.Select(strABC, "PayDate Desc")
                           decColumn3 = 0
                           For j = 0 To dr5.GetUpperBound(0)
                              ' Column 20 True sends the line to the pay-type lookup; otherwise it
                              ' is treated as a pre-tax deduction line.
                              If dr5(j).Item(20) Then
                                 strABC = "E3123=" + dr5(j).Item("E3123").ToString
                                 ' If no pay type has this description, dr1(0) raises an error;
                                 ' the Catch below shows it and the employees not yet read get no
                                 ' row.
                                 dr1 = dtWHR_IncomeTable.Select(strABC)
                                 If dr3(0).Item(19) AndAlso (bClaimWarranty Or dr1(0).Item(5)) Then decColumn3 = decColumn3 + dr5(j).Item("Column09")
                                 ' Minutes are added for every pay-type line, even when its amount
                                 ' is not counted, and never for pre-tax deduction lines.
                                 If Not IsDBNull(dr5(j).Item("Column13A")) Then lngHours = lngHours + dr5(j).Item("Column13A")
                                 If Not IsDBNull(dr5(j).Item("Column13B")) Then lngHours = lngHours + dr5(j).Item("Column13B")
                              Else
                                 strABC = "E3123=" + dr5(j).Item("E3123").ToString
                                 dr1 = dtEmployeeTable.Select(strABC)
                                 ' The line counts when column 7 equals bFound: for a deduction
                                 ' whose column 1 is 2, column 7 must be False; for any other
                                 ' value of column 1, it must be True.
                                 bFound = IIf(dr1(0).Item(1) = 2, False, True)
                                 If dr3(0).Item(19) AndAlso (bClaimWarranty Or dr1(0).Item(7) = bFound) Then decColumn3 = decColumn3 + dr5(j).Item("Column10")
                              End If
                           Next j
                           ' The check's sum goes into the employee's quarter total.
                           decColumn12 = decColumn12 + decColumn3
                        Next i

                        ' Employees whose total is zero or negative get no row and add nothing to
                        ' decTotalAmount.
                        If decColumn12 > 0 Then
                           fg1.Rows.Add()
                           ' Column 4 is stored encrypted and is decrypted into grid column 1; an
                           ' empty value leaves that cell blank.
                           If strColumn14.Length > 0 Then fg1.Item(fg1.Rows.Count - 1, 1) = objEncryption.StringDecrypt(strColumn14, g_MSGText)
                           ' For example, class "A12" and name "Smith" give "A12-S"; an empty name
                           ' gives "A12-".
                           fg1.Item(fg1.Rows.Count - 1, 2) = strClass & "-" & Mid(strName, 1, 1)
                           fg1.Item(fg1.Rows.Count - 1, 3) = FormatNumber(decColumn12, 2)
                           ' Partial weeks round up: 12.2 gives 13, while 13.0 stays 13.
                           fg1.Item(fg1.Rows.Count - 1, 4) = IIf(decColumn13 = Int(decColumn13), Int(decColumn13), Int(decColumn13) + 1)
                           ' Minutes become hours: 150 regular plus 30 overtime minutes gives 3,
                           ' and 90 minutes gives 1.5.
                           fg1.Item(fg1.Rows.Count - 1, 5) = lngHours / 60
                           decTotalAmount = decTotalAmount + decColumn12
                        End If
                     End If
                  End If
                  End While ' employeeInfoReader.Read()
                  Finally
                     If employeeInfoReader IsNot Nothing Then employeeInfoReader.Dispose()
                  End Try
               Catch excep As Exception
                  AMEMessageBoxShow(0, excep.Message)
               Finally
                  ' This runs both on success and after an exception, which the Catch
                  ' shows to the user. Rows already added stay in the grid.
                  employeeInfoConnection.Close()
               End Try
            Finally
               If employeeInfoCommand IsNot Nothing Then employeeInfoCommand.Dispose()
            End Try
        Finally
            If employeeInfoConnection IsNot Nothing Then employeeInfoConnection.Dispose()
        End Try
   End Sub

    ''' <summary>The rows of a query of the quarter, its first and last day passed as @First and @Last.</summary>
    Friend Function QueryQuarterForTable(ByVal tableName As String, ByVal queryCommand As String, ByVal datFirstDay As Date, ByVal datLastDay As Date) As DataTable
        ' Load reads every row before the Using block closes the connection, so the returned table
        ' does not depend on an open connection.
        Dim returnTable As New DataTable(tableName)
        Using connection As New SqlServerCe.SqlCeConnection(g_strConnectionString),
              command As New SqlServerCe.SqlCeCommand(queryCommand, connection)
            command.Parameters.AddWithValue("@First", datFirstDay)
            command.Parameters.AddWithValue("@Last", datLastDay)
            connection.Open()
            returnTable.Load(command.ExecuteReader())
        End Using
        Return returnTable
    End Function
End Module
