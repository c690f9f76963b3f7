' Lists the providers of the current state that have a positive summed amount for a quarter,
' reading from a local SQL Server Compact database and filling two grids. Both grids are emptied
' first. Several lookup tables are then loaded into memory, and a reader walks the provider keys
' dated in the quarter. For each key, DataTable.Select filters the lookup tables to decide which
' amounts count. The code relies on the shared values g_strState, g_strConnectionString and
' g_MSGText.
Imports System.Data.SqlServerCe

Module Module_MI
    ''' <summary>
    ''' check 1028 information and list the providers of the state with an amount above zero; the first nine go to fg1, the rest to fg2
    ''' </summary>
    Friend Sub Retrieve_UIA_1028_Infomation(ByRef fg1 As C1.Win.C1FlexGrid.C1FlexGrid, ByRef fg2 As C1.Win.C1FlexGrid.C1FlexGrid, ByVal datQuarterFirstDay As DateTime, ByVal datQuarterLastDay As DateTime)
        Dim strstate As String
        strstate = g_strState
        fg1.Clear(C1.Win.C1FlexGrid.ClearFlags.Content)
        ' Setting the row count to zero leaves the grid with no rows, so the nine-row limit
        ' checked further down starts counting from an empty fg1.
        fg1.Rows.Count = 0
        fg2.Clear(C1.Win.C1FlexGrid.ClearFlags.Content)
        fg2.Rows.Count = 0
        Dim strSQL As String = String.Empty
        Dim dt1028 As DataTable         '1028 table
        Dim dt28A_doctoslobasic As DataTable    'LOB basic
        Dim dt28_doctowork As DataTable   'work flow table for IA 1028
        Dim dt28A_doctowork As DataTable   'work flow table for IA 1028A
        Dim dt28_doctoslobasic As DataTable    'LOB basic
        Dim blnToSubmit As Boolean
        Dim blnIsEnrollmentReCredential As Boolean
        Dim strTemp As String
        Dim strProviderLName As String
        Dim strProviderFName As String
        Dim strProviderMName As String
        Dim strProviderKey As String
        Dim decRegAmount As Decimal
        Dim decRegAmountTotal As Decimal
        Dim dr1028s() As DataRow
        Dim dr1028as() As DataRow
        Dim drDocToWork() As DataRow
        Dim drLobBasic() As DataRow
        Dim mysecurity As WELSANOR.MainSecurityManager
        '100720 check for 1028 
        strSQL = "select distinct provider_key from [40_table1028] " &
            " where drvcol_maxmin_to_date between '" & datQuarterFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' and '" & datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'" &
            " order by provider_key"
        ' Dates are written as yyyy-MM-dd with the invariant culture, so the SQL text does not
        ' depend on the machine's locale. BETWEEN includes both the first and the last day of the
        ' quarter.
        dt1028 = QueryDatabaseForTable("Retrieve_UIA_1028_Information", strSQL)

        '1028A
        strSQL = "select distinct provider_key from [41_table1028A] " &
            " where workperiodto between '" & datQuarterFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' and '" & datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'" &
            " order by provider_key"
        ' All lookup tables are filled before the reader loop starts, so the loop only filters
        ' memory and never runs a second query per provider.
        dt28A_doctowork = QueryDatabaseForTable("Retrieve_UIA_1028_Information", strSQL)

        strSQL = "select distinct provider_key from [20_doctoslobasic]"
        dt28A_doctoslobasic = QueryDatabaseForTable("Retrieve_UIA_1028_Information", strSQL)

        '110102 need to seperate 1028 into uia and change request
        strSQL = "Select [provider_key], last_name, first_name, middlename, request_key, dateadded, workflow_datereceived, payment_key, state, change_requestcovers_entire_qrtr, terminate_request from [40_doctowork] where workperiodtoend=1"
        dt28_doctowork = QueryDatabaseForTable("RetrieveUIAInfo", strSQL)

        '170105 check life cycle
        strSQL = "select distinct provider_key from [20_doctoslobasic] where (workflow_status<>90)"
        dt28_doctoslobasic = QueryDatabaseForTable("RetrieveUIAInfo", strSQL)

        blnToSubmit = False
        blnIsEnrollmentReCredential = False

        strTemp = String.Empty
        strProviderKey = String.Empty
        strProviderLName = String.Empty
        strProviderFName = String.Empty
        strProviderMName = String.Empty
        decRegAmount = 0
        decRegAmountTotal = 0

        ' One security manager is created here and reused to decrypt every provider key written to
        ' either grid.
        mysecurity = New WELSANOR.MainSecurityManager

        ' This query drives the loop and repeats the date filter of the first query. It has no
        ' ORDER BY, so grid rows follow the order in which the database returns them.
        strSQL = "Select distinct [provider_key] from [40_table1028] where drvcol_maxmin_to_date between '" & datQuarterFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' and '" &
            datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"
        ' The Using blocks dispose the command and the connection even when the loop exits early.
        Using mycon As New SqlCeConnection(g_strConnectionString)
            Using mycmd As New SqlCeCommand(strSQL, mycon)

                Try
                    mycon.Open()
                    Using rdrDetail As SqlCeDataReader = mycmd.ExecuteReader()
                        While rdrDetail.Read()
                            strTemp = "provider_key = " & rdrDetail("provider_key").ToString

                            ' Only the first matching row is used. A key with no match is skipped
                            ' and adds nothing to either grid.
                            dr1028s = dt28_doctoslobasic.Select(strTemp)
                            If dr1028s.Length <> 0 Then
                                ' Rows whose value differs from the state held in g_strState are
                                ' ignored.
                                If dr1028s(0)(51) = strstate Then

                                    ' The total is reset for each provider so amounts never carry
                                    ' over from the previous reader row.
                                    decRegAmountTotal = 0
                                    ' IIf turns DBNull into an empty string. With an empty key,
                                    ' the grid's key column is left blank instead of being
                                    ' decrypted.
                                    strProviderKey = IIf(Not IsDBNull(dr1028s(0)(4)), dr1028s(0)(4), "")
                                    strProviderLName = IIf(Not IsDBNull(dr1028s(0)(1)), dr1028s(0)(1), "")
                                    strProviderFName = IIf(Not IsDBNull(dr1028s(0)(2)), dr1028s(0)(2), "")
                                    strProviderMName = IIf(Not IsDBNull(dr1028s(0)(3)), dr1028s(0)(3), "")

                                    strTemp = "provider_key = " & rdrDetail("provider_key").ToString
                                    'find registrant by provider key
                                    dr1028as = dt1028.Select(strTemp, "request_key DESC")

                                    ' The flag is reset before it is read, so a null value for
                                    ' this provider gives False rather than the previous
                                    ' provider's value.
                                    blnIsEnrollmentReCredential = False
                                    If Not IsDBNull(dr1028s(0)(62)) Then _
                                        blnIsEnrollmentReCredential = dr1028s(0)(62)

                                    For x2 As Integer = 0 To dr1028as.GetUpperBound(0)

                                        strTemp = "regkey =" & dr1028as(x2).Item(0).ToString
                                        drDocToWork = dt28A_doctowork.Select(strTemp, "")
                                        ' The amount is summed per registration, then added to the
                                        ' provider total after the inner loop.
                                        decRegAmount = 0

                                        For y2 As Integer = 0 To drDocToWork.GetUpperBound(0)

                                            ' Rows flagged True here are checked against
                                            ' dt28A_doctoslobasic. All other rows are checked
                                            ' against dt28_doctowork.
                                            If CBool(drDocToWork(y2)(20)) Then
                                                'Registrant type
                                                strTemp = "provider_key = " & drDocToWork(y2)(19).ToString
                                                drLobBasic = dt28A_doctoslobasic.Select(strTemp)
                                                ' No amount counts unless the provider row's flag is
                                                ' true. Once that holds, the enrollment
                                                ' re-credential flag alone is enough; without it, a
                                                ' matching lookup row whose own flag is true is
                                                ' required.
                                                If CBool(dr1028s(0)(19)) AndAlso (blnIsEnrollmentReCredential OrElse (drLobBasic.Length > 0 AndAlso drLobBasic(0)(5))) Then
                                                    decRegAmount += drDocToWork(y2)(11)
                                                End If
                                            Else
                                                'Registrant type
                                                strTemp = "provider_key = " & drDocToWork(y2)(19).ToString
                                                drLobBasic = dt28_doctowork.Select(strTemp)
                                                ' blnToSubmit becomes False when the lookup row's
                                                ' value equals 2, and True otherwise.
                                                If drLobBasic.Length > 0 Then blnToSubmit = IIf(drLobBasic(0)(1) = 2, False, True)
                                                ' Without the re-credential flag, the row counts
                                                ' only when the lookup row's value equals
                                                ' blnToSubmit. For example, a lookup value of 2
                                                ' means the row counts only if that value is False.
                                                If CBool(dr1028s(0)(19)) AndAlso (blnIsEnrollmentReCredential OrElse (drLobBasic.Length > 0 AndAlso drLobBasic(0)(7) = blnToSubmit)) Then
                                                    decRegAmount += drDocToWork(y2)(11)
                                                End If
                                            End If

                                        Next

                                        ' Example: two registrations summing 10 and 5 give a total
                                        ' of 15, so the provider is listed. A total of 0 or less
                                        ' is dropped.
                                        decRegAmountTotal += decRegAmount

                                    Next

                                    If decRegAmountTotal > 0 Then
                                        ' Qualifying providers fill fg1 until it holds nine rows,
                                        ' and every later one goes to fg2. With 12 qualifying
                                        ' providers, fg1 gets 9 and fg2 gets 3.
                                        If fg1.Rows.Count >= 9 Then
                                            fg2.Rows.Add()
                                            ' Each new row is the last one in the grid, so the
                                            ' index is Rows.Count - 1. Columns 3 to 6 hold the
                                            ' decrypted key, last name, first name and total.
                                            If strProviderKey.Length > 0 Then fg2(fg2.Rows.Count - 1, 3) = mysecurity.StringDecrypt(strProviderKey, g_MSGText)
                                            fg2(fg2.Rows.Count - 1, 4) = strProviderLName
                                            fg2(fg2.Rows.Count - 1, 5) = strProviderFName
                                            ' FormatNumber rounds to two decimals using the
                                            ' current culture's separators, so 1234.5 appears with
                                            ' the culture's digit grouping and two decimals.
                                            fg2(fg2.Rows.Count - 1, 6) = FormatNumber(decRegAmountTotal, 2)
                                        Else
                                            fg1.Rows.Add()
                                            If strProviderKey.Length > 0 Then fg1(fg1.Rows.Count - 1, 3) = mysecurity.StringDecrypt(strProviderKey, g_MSGText)
                                            fg1(fg1.Rows.Count - 1, 4) = strProviderLName
                                            fg1(fg1.Rows.Count - 1, 5) = strProviderFName
                                            fg1(fg1.Rows.Count - 1, 6) = FormatNumber(decRegAmountTotal, 2)
                                        End If
                                    End If
                                End If
                            End If
                        End While
                    End Using
                Catch ex As Exception
                Finally
                    ' Finally closes the connection whether or not reading the rows raised an
                    ' exception.
                    mycon.Close()
                End Try
            End Using
        End Using


    End Sub


End Module
