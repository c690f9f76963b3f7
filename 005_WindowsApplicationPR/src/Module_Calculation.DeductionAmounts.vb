' Reads posted payroll data from a SQL Server Compact database and totals it for journal entries,
' checks, locality taxes and a quarterly per-day grid. The journal and check methods query a LINQ
' data context by post ID. The locality and quarterly methods open their own SqlCeConnection from
' g_strConnectionString and walk PR_Batch rows with a data reader. The journal and quarterly
' methods add into ByRef values the caller supplies, so the caller must start them (and the grid
' cells) at zero. The check and locality methods return zero on any error instead of throwing.
Imports System.Data.SqlServerCe

Partial Module Module_Calculation

    ''' <summary>
    ''' Each deduction row for the post lands in exactly one bucket by its IdDescription, and any
    ''' description not listed goes to dblOtherAmount. Amounts are added with +=, so the incoming
    ''' values are kept: rows of 10 and 5 for _FederalWT plus 3 for an unlisted code raise
    ''' dblFWHAmount by 15 and dblOtherAmount by 3.
    ''' </summary>
    Friend Sub GetDeductionInfoForJournal(ByVal strID As String, ByRef dblFWHAmount As Decimal, ByRef dblSSAmount As Decimal, ByRef dblMedAmount As Decimal, ByRef dblSWTAmount As Decimal, ByRef dblStateOtherAmount As Decimal, ByRef dblLocalAmount As Decimal, ByRef dblOtherLocalAmount As Decimal, ByRef dblOtherAmount As Decimal)
        Try
            Dim myDB As New MyDatabaseContext(g_strConnectionString)
            ' The query only reads, so change tracking is switched off.
            myDB.ObjectTrackingEnabled = False

            Dim deductionInfoQuery = From item In myDB.PR_DeductionInformation
                                        Where item.PostID = strID
                                        Select item

            If Not deductionInfoQuery Is Nothing Then
                ' When no rows match the post, every output keeps the value it came in with.
                For Each deductionInfoItem In deductionInfoQuery
                    If deductionInfoItem.IdDescription = PR_DeductionDefault._FederalWT Then 'Federal Withholding Tax
                        dblFWHAmount += deductionInfoItem.Amount
                    ElseIf deductionInfoItem.IdDescription = PR_DeductionDefault._SocialSecurity Then 'Social Security
                        dblSSAmount += deductionInfoItem.Amount
                    ElseIf deductionInfoItem.IdDescription = PR_DeductionDefault._Medicare Then 'Medicare Tax
                        dblMedAmount += deductionInfoItem.Amount
                    ElseIf deductionInfoItem.IdDescription = PR_DeductionDefault._StateWT Then 'State Withholding Tax
                        dblSWTAmount += deductionInfoItem.Amount
                    ElseIf deductionInfoItem.IdDescription = PR_DeductionDefault._StateOther Then 'State Other
                        dblStateOtherAmount += deductionInfoItem.Amount
                    ElseIf deductionInfoItem.IdDescription = PR_DeductionDefault._Local Then 'Local Withholding Tax
                        dblLocalAmount += deductionInfoItem.Amount
                    ElseIf deductionInfoItem.IdDescription = PR_DeductionDefault._LocalOther Then 'Other Local Withholding
                        dblOtherLocalAmount += deductionInfoItem.Amount
                    Else
                        dblOtherAmount += deductionInfoItem.Amount
                    End If
                Next

            End If

        Catch ex As Exception
            ' On failure all eight outputs are zeroed before the exception is rethrown, so the
            ' caller's variables hold no partial totals.
            dblFWHAmount = 0
            dblSSAmount = 0
            dblMedAmount = 0
            dblSWTAmount = 0
            dblStateOtherAmount = 0
            dblLocalAmount = 0
            dblOtherLocalAmount = 0
            dblOtherAmount = 0
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Adds TotalAmount over this post's PR_PayInformation rows whose PayType is False. For
    ''' example, rows of 200 and 50 give 250. Any exception, including one raised by the query,
    ''' makes the result 0.
    ''' </summary>
    Friend Function GetPreTaxForCheck(ByVal strID As String) As Decimal
        Dim dblPreTaxAmount As Decimal = System.Decimal.Zero

        Try
            Dim decTotalSum As Decimal = 0
            Dim myDB As New MyDatabaseContext(g_strConnectionString)
            myDB.ObjectTrackingEnabled = False

            Dim objValue As Object = Nothing


            objValue = (From item In myDB.PR_PayInformation
                         Where item.PostID = strID
                         Where item.PayType = False
                         Select item.TotalAmount).Sum()

            ' A Nothing result leaves the sum at its starting zero.
            If (objValue IsNot Nothing) Then
                decTotalSum = objValue
            End If

            dblPreTaxAmount = decTotalSum
        Catch ex As Exception
            dblPreTaxAmount = 0
        End Try
        Return dblPreTaxAmount
    End Function


    ''' <summary>
    ''' Adds TotalTaxAmount over PR_Batch rows with BatchStatus of at least 2 for one employee,
    ''' locality and state. PayDate must fall between the two dates, both ends included. Each value
    ''' goes through ConvertCurrentToDouble as text. Any error returns 0, and the connection is
    ''' closed in Finally either way.
    ''' </summary>
    Friend Function GetEmployeeLocalityTaxes(datFirstDay As Date, datLastDay As Date, strState As String, strLocalityCode As String, strEmployeeID As String) As Decimal
        Dim decHoursTotal As Decimal = 0

        Dim strSQL As String = ""
        Dim strWhere As String = ""

        ' The ORDER BY does not change the sum.
        strSQL = System.String.Concat("SELECT * FROM PR_Batch ", "WHERE [PR_Batch].BatchStatus >= 2 ", "AND [PR_Batch].PayDate BETWEEN @FirstDay AND @LastDay ", "AND [PR_Batch].EmployeeID = @EmployeeID ", "AND [PR_Batch].LocalityCode = @LocalityCode ", "AND [PR_Batch].StateCode = @StateCode ", "ORDER BY PayDate DESC, BatchNum DESC")

        Dim SQLconnection As New SqlCeConnection(g_strConnectionString)

        Using SQLconnection
            Dim updateCommand As New SqlCeCommand(strSQL, SQLconnection)

            Using updateCommand
                ' A Nothing argument becomes an empty string, so the parameter always has a value
                ' and then matches only rows whose column is empty.
                updateCommand.Parameters.AddWithValue("@EmployeeID", If(strEmployeeID, String.Empty))
                updateCommand.Parameters.AddWithValue("@LocalityCode", If(strLocalityCode, String.Empty))
                updateCommand.Parameters.AddWithValue("@StateCode", If(strState, String.Empty))
                updateCommand.Parameters.AddWithValue("@FirstDay", datFirstDay)
                updateCommand.Parameters.AddWithValue("@LastDay", datLastDay)

                Try
                    SQLconnection.Open()

                    Using reader As SqlCeDataReader = updateCommand.ExecuteReader
                        Do While reader.Read
                            decHoursTotal += Module_Main.ConvertCurrentToDouble(CType(reader("TotalTaxAmount"), Object).ToString)
                        Loop
                    End Using

                    Return decHoursTotal
                Catch ex As Exception
                    Return 0
                Finally
                    SQLconnection.Close()
                End Try
            End Using
        End Using

    End Function


    ''' <summary>
    ''' Fills a quarter's three per-day grids and month totals. A batch counts only if its
    ''' IDDeductionCode is a DedCodeNumber among the TypeNum 4 rows. Every deduction row with that
    ''' batch's BatchNum then adds its Amount to the month slot picked by PayDate's month. It also
    ''' adds the Amount to that month's cell indexed by PayDate's day.
    ''' </summary>
    Friend Sub NewGetFederalDeductionAmount(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByRef Month_1 As Collection, ByRef Month_2 As Collection, ByRef Month_3 As Collection, ByRef dblTotalMounth1 As Decimal, ByRef dblTotalMounth2 As Decimal, ByRef dblTotalMounth3 As Decimal)
        Dim dtbReportData As DataTable
        Dim dtbReportMonths As DataTable

        Dim dtrSourceRow() As DataRow
        Dim dtrDataRow() As DataRow
        Dim i As Integer, upper As Integer
        Dim strSQL As String = ""
        Dim strWhere As String = ""
        Dim strSQL_Months As String = ""
        Dim strWhere_Months As String = ""
        Dim dtrDate As DateTime
        Dim iDay As Integer = 0
        Dim iCount As Integer = 0

        Dim strFindString As String = String.Empty

        ' Dates are written into the filter text, and BETWEEN includes both ends of the range.
        strWhere = "[PR_Batch].BatchStatus >= 2 " &
                        "AND [PR_Batch].PayDate BETWEEN '" & datFirstDay.ToShortDateString & "' " &
                        "AND '" & datLastDay & "' "

        dtbReportData = Module_DataTable.QueryDatabaseForTable("Deduction_Payroll_Information", strWhere)

        ' Only these TypeNum 4 rows act as the list of deduction codes that qualify a batch.
        strWhere_Months = "[PR_Batch].TypeNum = 4 ORDER BY [PR_Batch].DescNum;"

        dtbReportMonths = Module_DataTable.QueryDatabaseForTable("Deduction_Payroll_Months_Info", strWhere_Months)

        ' The batch reader filters on the same status and date range, with dates as invariant
        ' yyyy-MM-dd text.
        strSQL_Months = "SELECT * " &
               "FROM [PR_Batch] " &
               "WHERE  [PR_Batch].BatchStatus >= 2 " &
                       "AND [PR_Batch].PayDate BETWEEN '" & datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' " &
                       "AND '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' " &
               " ORDER BY [PR_Batch].PayDate DESC, [PR_Batch].BatchNum DESC"

        Dim SQLconnection As New SqlCeConnection(g_strConnectionString)

        Using SQLconnection
            Dim updateCommand As New SqlCeCommand(strSQL_Months, SQLconnection)
            Using updateCommand
                ' Any error ends the loop and is passed to the caller. Cells and totals already
                ' updated keep their new values.
                Try
                    SQLconnection.Open()
                    Using reader As SqlCeDataReader = updateCommand.ExecuteReader


                        Do While reader.Read

                            strFindString = "[PR_Pay_Deduction_Codes].DedCodeNumber = " & _
                                            CType(reader("IDDeductionCode"), Object).ToString

                            ' An empty result means this batch's deduction code does not qualify,
                            ' and the batch is skipped.
                            dtrSourceRow = dtbReportMonths.Select(strFindString)

                            If dtrSourceRow.Length <> 0 Then

                                strFindString = "[PR_Batch].BatchNum = " & _
                                                  CType(reader("BatchNum"), Object).ToString

                                ' A batch can carry several deduction rows, and each of them is
                                ' added.
                                dtrDataRow = dtbReportData.Select(strFindString)

                                i = 0
                                ' GetUpperBound(0) of an empty array is -1, so a batch with no
                                ' deduction rows adds nothing.
                                upper = dtrDataRow.GetUpperBound(0)
                                Do While i <= upper

                                    ' Every row of a batch shares the batch's PayDate, so all its
                                    ' amounts go to the same day cell.
                                    dtrDate = reader("PayDate")
                                    iDay = dtrDate.Day

                                    ' The month's place in its quarter picks the slot. For
                                    ' example, a 15 May pay date with Amount 120.50 raises
                                    ' dblTotalMounth2 by 120.50 and Month_2(15) from 0.00 to
                                    ' 120.50.
                                    Select Case dtrDate.Month
                                        Case 1, 4, 7, 10
                                            dblTotalMounth1 += dtrDataRow(i).Item("Amount")
                                            ' Collection indexes start at 1 and are used as days
                                            ' of the month. The caller's collections must hold an
                                            ' item for every day that has a payment, or the lookup
                                            ' throws and ends the loop.
                                            Month_1(iDay).Text = FormatNumber(ConvertCurrentToDouble(Month_1(iDay).Text) + dtrDataRow(i).Item("Amount"), 2)
                                        Case 2, 5, 8, 11
                                            dblTotalMounth2 += dtrDataRow(i).Item("Amount")
                                            Month_2(iDay).Text = FormatNumber(ConvertCurrentToDouble(Month_2(iDay).Text) + dtrDataRow(i).Item("Amount"), 2)
                                        Case 3, 6, 9, 12
                                            dblTotalMounth3 += dtrDataRow(i).Item("Amount")
                                            Month_3(iDay).Text = FormatNumber(ConvertCurrentToDouble(Month_3(iDay).Text) + dtrDataRow(i).Item("Amount"), 2)
                                    End Select

                                    i += 1
                                Loop
                            End If

                        Loop

                    End Using
                Catch ex As Exception
                    Throw
                Finally
                    SQLconnection.Close()
                End Try
            End Using
        End Using
    End Sub

End Module
