' Builds a quarterly report grid with one row per employee whose stored state matches g_strState
' and whose quarterly total is positive, and adds each total to a caller-supplied sum. Five tables
' are loaded into memory first. A reader over employee numbers then drives the loop: each
' employee's checks are walked, and each check's pay lines are summed using the same pay-type and
' deduction rules. The grid row holds a decrypted value, a label built from three employee
' columns, and the formatted total.
Imports WindowsApplication_PR.Module_DateTimeFunctions
Module Module_SC
    ''' <summary>
    ''' decTotalAmount is only added to, never reset, so the caller provides its starting value.
    ''' </summary>
    Friend Sub Retrieve_SC_UCE_120A_Infomation(ByRef fg1 As C1.Win.C1FlexGrid.C1FlexGrid, ByRef decTotalAmount As Decimal, ByVal datQuarterFirstDay As Date, ByVal datQuarterLastDay As Date)
        Dim strABCSel As String
        ' The state is compared as stored, without the GetStateCode conversion that the RI report
        ' applies.
        Dim strState As String = g_strState

        Dim dr1() As DataRow
        Dim dr2() As DataRow
        Dim dr4() As DataRow
        Dim dr5() As DataRow

        Dim bFound As Boolean
        Dim bClaimWarranty As Boolean
        Dim strABC As String
        Dim strClaimNo As String
        Dim strClaimOffice As String
        Dim strClaimLttr As String
        Dim strName As String
        Dim decColumn3 As Decimal
        Dim decColumn6 As Decimal
        Dim i As Integer
        Dim j As Integer
        Dim employeeInfoConnection As SqlServerCe.SqlCeConnection
        Dim employeeInfoCommand As SqlServerCe.SqlCeCommand
        Dim employeeInfoReader As SqlServerCe.SqlCeDataReader
        Dim objEncryption As WELSANOR.MainSecurityManager

        ' Clearing the grid lets Rows.Count - 1 address the row just added for each employee.
        fg1.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
        fg1.Rows.Count = 0
        strABCSel = String.Empty

        strABCSel = "" + datQuarterFirstDay.ToShortDateString + "" + datQuarterLastDay.ToShortDateString + ""
        Dim dtEmployeeInfoTable As DataTable = Module_DataTable.QueryDatabaseForTable("EmployeeInfoTable", strABCSel)
        strABCSel = "" + datQuarterFirstDay.ToShortDateString + "" + datQuarterLastDay.ToShortDateString + ""
        Dim dtIncomeTable As DataTable = Module_DataTable.QueryDatabaseForTable("IncomeTable", strABCSel)
        strABCSel = ""
        Dim dtWHR_IncomeTable As DataTable = Module_DataTable.QueryDatabaseForTable("WHR_IncomeTable", strABCSel)
        strABCSel = ""
        Dim dtEmployeeTable As DataTable = Module_DataTable.QueryDatabaseForTable("EmployeeTable", strABCSel)
        strABCSel = ""
        Dim dtWHR_EmployeeInfoTable As DataTable = Module_DataTable.QueryDatabaseForTable("WHR_EmployeeInfoTable", strABCSel)
        bFound = False
        bClaimWarranty = False
        strABC = String.Empty
        strClaimLttr = String.Empty
        strClaimNo = String.Empty
        strClaimOffice = String.Empty
        strName = String.Empty
        decColumn3 = 0
        decColumn6 = 0
        objEncryption = New WELSANOR.MainSecurityManager
        strABCSel = "SELECT EMPNO FROM " + datQuarterFirstDay.ToShortDateString + "' And " + datQuarterLastDay.ToShortDateString + "'"

        employeeInfoConnection = New SqlServerCe.SqlCeConnection(g_strConnectionString)
        Try
            employeeInfoCommand = New SqlServerCe.SqlCeCommand(strABCSel, employeeInfoConnection)

            Try
               employeeInfoConnection.Open()

               Try
                  employeeInfoReader = employeeInfoCommand.ExecuteReader()

                  Try
                  '***************** Getting the report data **********************
                  While employeeInfoReader.Read()
                  '****************************************************************
                  strABC = "" + employeeInfoReader("EMPNO").ToString
                  ' An employee number with no matching employee record produces no row.
                  dr1 = dtWHR_EmployeeInfoTable.Select(strABC)
                  If dr1.Length <> 0 Then
                     ' Column 51 of the employee record must equal the configured state.
                     If dr1(0).Item(51) = strState Then
                        decColumn6 = 0
                        ' Column 4 is later decrypted into grid column 1, and columns 1, 2 and 3
                        ' build the label in grid column 2.
                        strClaimLttr = IIf(Not IsDBNull(dr1(0).Item(4)), dr1(0).Item(4), "")
                        strClaimNo = IIf(Not IsDBNull(dr1(0).Item(1)), dr1(0).Item(1), "")
                        strClaimOffice = IIf(Not IsDBNull(dr1(0).Item(2)), dr1(0).Item(2), "")
                        strName = IIf(Not IsDBNull(dr1(0).Item(3)), dr1(0).Item(3), "")
                        strABC = "" + employeeInfoReader("EMPNO").ToString
                        dr4 = dtEmployeeInfoTable.Select(strABC, "PayDate Desc")
                        bClaimWarranty = False
                        ' A DBNull in column 62 counts as False; when True, every pay line counts
                        ' as long as column 19 is True.
                        If Not IsDBNull(dr1(0).Item(62)) Then
                           bClaimWarranty = dr1(0).Item(62)
                        End If
                        For i = 0 To dr4.GetUpperBound(0)
                           ' The check's first column is matched against each pay line's ABC.
                           strABC = "ABC=" + dr4(i).Item(0).ToString
                           dr5 = dtIncomeTable.Select(strABC, "PayDate Desc")
                           decColumn3 = 0
                           For j = 0 To dr5.GetUpperBound(0)
                              ' Both branches add the amount in column 11; they differ only in
                              ' whether the line's column 19 description is looked up among pay
                              ' types or among pre-tax deductions.
                              If dr5(j).Item(20) Then
                                 strABC = "E3123=" + dr5(j).Item(19).ToString
                                 ' A description with no matching pay type makes dr2(0) raise an
                                 ' error; the Catch shows it, and the remaining employees get no
                                 ' row.
                                 dr2 = dtWHR_IncomeTable.Select(strABC)
                                 If dr1(0).Item(19) AndAlso (bClaimWarranty Or dr2(0).Item(5)) Then decColumn3 = decColumn3 + dr5(j).Item(11)
                              Else
                                 strABC = "E3123=" + dr5(j).Item(19).ToString
                                 dr2 = dtEmployeeTable.Select(strABC)
                                 ' The line counts when column 7 equals bFound: for a deduction
                                 ' whose column 1 is 2, column 7 must be False; otherwise it must
                                 ' be True.
                                 bFound = IIf(dr2(0).Item(1) = 2, False, True)
                                 If dr1(0).Item(19) AndAlso (bClaimWarranty Or dr2(0).Item(7) = bFound) Then decColumn3 = decColumn3 + dr5(j).Item(11)
                              End If
                           Next j
                            ' Each check's sum is added to the employee's quarter total.
                            decColumn6 += decColumn3
                        Next i

                        ' Zero or negative totals add neither a row nor anything to
                        ' decTotalAmount.
                        If decColumn6 > 0 Then
                            fg1.Rows.Add()
                            If strClaimLttr.Length > 0 Then fg1.Item(fg1.Rows.Count - 1, 1) = objEncryption.StringDecrypt(strClaimLttr, g_MSGText)
                            If strName.Length > 0 Then
                                ' For example, office "B", name "Smith" and number "0042" give
                                ' "B-Smith-0042"; with an empty name the label is "B-0042".
                                fg1.Item(fg1.Rows.Count - 1, 2) = strClaimOffice & "-" & strName & "-" & strClaimNo
                            Else
                                fg1.Item(fg1.Rows.Count - 1, 2) = strClaimOffice & "-" & strClaimNo
                            End If
                            fg1.Item(fg1.Rows.Count - 1, 3) = FormatNumber(decColumn6, 2)
                            decTotalAmount = decTotalAmount + decColumn6
                        End If
                    End If
                  End If
                  End While ' employeeInfoReader()
                  Finally
                     ' The reader is Nothing when ExecuteReader failed, so there is nothing to
                     ' dispose.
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
               ' The command is disposed after the connection has been closed in the inner
               ' Finally.
               If employeeInfoCommand IsNot Nothing Then employeeInfoCommand.Dispose()
            End Try
        Finally
            If employeeInfoConnection IsNot Nothing Then employeeInfoConnection.Dispose()
        End Try
    End Sub
End Module
