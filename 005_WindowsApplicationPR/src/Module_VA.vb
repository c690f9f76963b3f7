' Builds a quarterly report in a flex grid. For each master account with transactions in the
' quarter, it sums the qualifying asset amounts and adds one grid row for each account whose total
' is positive, while also adding to a grand total that the caller passes by reference. The
' quarter's Trans and Asset rows, and the full Account, Category and Chart tables, are loaded into
' DataTables first. A reader over the distinct master accounts then drives in-memory Select
' lookups against them.
Imports C1.C1Pdf
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports AxAcroPDFLib

Module Module_VA


#Region " Quarterly Reports "

    ''' <summary>
    ''' decTotalAmount is never reset here, so the caller must set its starting value; each reported
    ''' account total is added onto it. The grid's user data and all of its rows are cleared before
    ''' it is filled.
    ''' </summary>
    Friend Sub Retrieve_FC_21_Infomation(ByRef fg1 As C1.Win.C1FlexGrid.C1FlexGrid, ByRef decTotalAmount As Decimal, _
                                     ByVal datQuarterFirstDay As Date, ByVal datQuarterLastDay As Date)

        ' Only chart rows whose column 51 equals this state value are reported; others are skipped
        ' entirely.
        Dim datSQL As String = g_strState

        Dim strSQL As String
        Dim strFilter As String
        Dim strOldTranCode As String
        Dim ProductCode As String
        Dim intCounter As Integer
        Dim intCounter2 As Integer
        Dim dtrChart As System.Data.DataRow()
        Dim dtrTrans As System.Data.DataRow()
        Dim dtrAsset As System.Data.DataRow()
        Dim dtrAccount As System.Data.DataRow()
        Dim blnTPVA50 As Boolean
        Dim blnEmployerMatch As Boolean
        Dim strCoopName As String
        Dim strCoopStreetAddress As String
        Dim decAmount As Decimal
        Dim decTotalOfAmount As Decimal
        Dim clsPS As WELSANOR.MainSecurityManager
        Dim dr As SqlServerCe.SqlCeDataReader
        Dim dtChart As DataTable
        Dim dtTrans As DataTable
        Dim dtAsset As DataTable
        Dim dtAccount As DataTable
        Dim dtCategory As DataTable

        fg1.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
        fg1.Rows.Count = 0

        strSQL = String.Empty
        ' Dates are formatted as yyyy-MM-dd with the invariant culture, so the SQL text does not
        ' depend on regional settings; both quarter bounds are inclusive.
        strSQL = "SELECT Trans.* FROM Trans WHERE Trans.EntryDate >= '" _
           & datQuarterFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND Trans.EntryDate <= '" _
           & datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"
        dtTrans = QueryDatabaseForTable("TransQ21", strSQL)

        strSQL = "SELECT Asset.* FROM Asset WHERE Asset.EntryDate >= '" _
           & datQuarterFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND Asset.EntryDate <= '" _
           & datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"
        dtAsset = QueryDatabaseForTable("AssetQ21", strSQL)

        strSQL = "SELECT * FROM Account"
        dtAccount = QueryDatabaseForTable("AccountQ21", strSQL)

        strSQL = "SELECT * FROM Category"
        dtCategory = QueryDatabaseForTable("CategoryQ21", strSQL)

        strSQL = "SELECT Chart.* FROM Chart"
        dtChart = QueryDatabaseForTable("ChartQ21", strSQL)

        blnEmployerMatch = False
        blnTPVA50 = False
        strFilter = String.Empty
        strOldTranCode = String.Empty
        strCoopStreetAddress = String.Empty
        ProductCode = String.Empty
        strCoopName = String.Empty
        decAmount = 0
        decTotalOfAmount = 0

        clsPS = New WELSANOR.MainSecurityManager

        ' These distinct master accounts are the only accounts the loop visits, and only those
        ' with at least one transaction in the quarter.
        strSQL = "SELECT distinct(Account.MasterAccount) FROM Trans INNER JOIN Account " _
           & "ON Trans.Account = Account.AccountNo WHERE Trans.EntryDate >= '" _
           & datQuarterFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND Trans.EntryDate <= '" _
           & datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"

        Using cn As New SqlServerCe.SqlCeConnection(g_strConnectionString)
            Using cmd As New SqlServerCe.SqlCeCommand(strSQL, cn)
                cn.Open()

                Try
                    dr = cmd.ExecuteReader()

                    Using dr
                        While dr.Read() = True
                            strFilter = "Account = '" & dr.Item("MasterAccount").ToString & "'"

                            'Get the chart information
                            dtrChart = dtChart.Select(strFilter)
                            If dtrChart.Length > 0 Then
                                ' If no chart row matches the master account, or its column 51
                                ' differs, no grid row is produced for it.
                                If dtrChart(0).Item(51) = datSQL Then
                                    'Set the amount to be 0 to prevent duplicating.
                                    decTotalOfAmount = 0
                                    ' Null chart columns become empty strings; an empty
                                    ' transaction code later leaves grid column 1 blank instead of
                                    ' decrypting it.
                                    strOldTranCode = IIf(Not IsDBNull(dtrChart(0).Item(4)), dtrChart(0).Item(4), "")
                                    strCoopStreetAddress = IIf(Not IsDBNull(dtrChart(0).Item(1)), dtrChart(0).Item(1), "")
                                    ProductCode = IIf(Not IsDBNull(dtrChart(0).Item(2)), dtrChart(0).Item(2), "")
                                    strCoopName = IIf(Not IsDBNull(dtrChart(0).Item(3)), dtrChart(0).Item(3), "")

                                    ' Transactions are matched by ProductCode equal to the master
                                    ' account and taken in EntryDate order.
                                    strFilter = "ProductCode = '" & dr.Item("MasterAccount").ToString & "'"

                                    'Get the transcode from the transcode table
                                    dtrTrans = dtTrans.Select(strFilter, "EntryDate")


                                    blnTPVA50 = False
                                    ' blnTPVA50 is reset for each chart row and stays False when
                                    ' the column is null; when True it bypasses the account and
                                    ' category tests below.
                                    If Not IsDBNull(dtrChart(0).Item(62)) Then
                                        blnTPVA50 = dtrChart(0).Item(62)
                                    End If

                                    ' GetUpperBound of an empty Select result is -1, so an account
                                    ' with no matching transactions or assets adds nothing.
                                    For intCounter = 0 To dtrTrans.GetUpperBound(0)
                                        strFilter = "TransCode = " & dtrTrans(intCounter).Item(0).ToString
                                        dtrAsset = dtAsset.Select(strFilter, "EntryDate")

                                        decAmount = 0
                                        For intCounter2 = 0 To dtrAsset.GetUpperBound(0)

                                            ' Asset column 20 decides whether column 19 is looked
                                            ' up as an account number or as a category.
                                            If dtrAsset(intCounter2).Item(20) Then
                                                strFilter = "AccountNo = " & dtrAsset(intCounter2).Item(19).ToString
                                                dtrAccount = dtAccount.Select(strFilter)

                                                ' Chart column 19 must be True in both branches. Or
                                                ' evaluates both sides, so dtrAccount(0) is read
                                                ' even when blnTPVA50 is True; if no Account row
                                                ' matches, the exception ends the whole loop in the
                                                ' Catch block.
                                                If dtrChart(0).Item(19) AndAlso _
                                                    (blnTPVA50 Or dtrAccount(0).Item(5)) Then
                                                    decAmount = decAmount + dtrAsset(intCounter2).Item(11)
                                                End If
                                            Else
                                                strFilter = "InvestQ21Category = " & dtrAsset(intCounter2).Item(19).ToString
                                                dtrAccount = dtCategory.Select(strFilter)
                                                ' Category type 2 gives False and any other type
                                                ' gives True. For example, a type 2 category whose
                                                ' column 7 is False counts at the next test.
                                                blnEmployerMatch = IIf(dtrAccount(0).Item(1) = 2, False, True)

                                                If dtrChart(0).Item(19) AndAlso _
                                                    (blnTPVA50 Or dtrAccount(0).Item(7) = blnEmployerMatch) Then
                                                    decAmount = decAmount + dtrAsset(intCounter2).Item(11)
                                                End If

                                            End If
                                        Next

                                        ' Each transaction's asset sum is added to the master
                                        ' account total.
                                        decTotalOfAmount += decAmount
                                    Next

                                    'Report any amount that is being reportable for the master account
                                    If decTotalOfAmount > 0 Then
                                        ' The new row is always the last one, so every write below
                                        ' uses Rows.Count - 1.
                                        fg1.Rows.Add()
                                        If strOldTranCode.Length > 0 Then
                                            ' The stored code is decrypted with g_MSGText before
                                            ' it is displayed.
                                            fg1(fg1.Rows.Count - 1, 1) = clsPS.StringDecrypt(strOldTranCode, g_MSGText)
                                        End If
                                        fg1(fg1.Rows.Count - 1, 2) = ProductCode
                                        fg1(fg1.Rows.Count - 1, 3) = strCoopName
                                        fg1(fg1.Rows.Count - 1, 4) = strCoopStreetAddress
                                        ' The amount is shown with two decimals, so 1234.5 appears
                                        ' as 1,234.50 under a culture that uses comma grouping.
                                        fg1(fg1.Rows.Count - 1, 5) = FormatNumber(decTotalOfAmount, 2)
                                        decTotalAmount = decTotalAmount + decTotalOfAmount
                                    End If
                                End If
                            End If
                        End While
                    End Using

                Catch expError As Exception
                    ' After a failure, rows already added stay in the grid and decTotalAmount
                    ' keeps what was already added to it.
                    AMEMessageBoxShow(0, expError.Message)
                Finally
                    ' Close the connection.
                    cn.Close()
                End Try
            End Using
        End Using
    End Sub


  
#End Region

End Module
