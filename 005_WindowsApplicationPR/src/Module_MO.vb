' Builds a quarterly report of paid amounts per record for the current owner and splits it across
' two grids. It loads the quarter's master rows, the quarter's payments and the full POCL,
' side-value and shared-result tables into DataTables, then streams the same quarter's master rows
' through a reader. Each streamed row is matched to its shared-result row. If the owner matches,
' the eligible payment amounts for the master rows are summed. A positive sum becomes a grid row.
' The caller's running totals are added to and never reset, so the caller sets their starting
' values.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports System.Data.SqlServerCe
Imports C1.Win.C1Command
Imports C1.Win.C1Ribbon
Imports WELSANOR

Module Module_MO

    ''' <summary>
    ''' Both grids are emptied before filling, and rows with a positive subtotal are appended to fg1
    ''' or fg2; dblTotalPage1 and dblTotalPage2 receive the matching sums.
    ''' </summary>
    Friend Sub Retrieve_MODES_Infomation(ByRef fg1 As C1FlexGrid, ByRef fg2 As C1FlexGrid, ByRef dblTotalPage1 As Decimal, ByRef dblTotalPage2 As Decimal, ByVal datQuarterFirstDay As Date, ByVal datQuarterLastDay As Date)
        Dim strOwnerID As String
        Dim drs2018() As DataRow
        Dim drsMEPO() As DataRow
        Dim drsMODES() As DataRow
        Dim drsAME_Result() As DataRow
        Dim blnNotApplicablePOCL As Boolean
        Dim blnBarred As Boolean

        ' Compared against column 51 of each shared-result row to keep only this owner's records.
        strOwnerID = Utility.g_strState

        fg1.Clear(ClearFlags.UserData)
        fg1.Rows.Count = 0
        fg2.Clear(ClearFlags.UserData)
        fg2.Rows.Count = 0

        Dim strSQL As String = String.Empty

        Dim dtMO_Master As DataTable
        Dim dtPM2018Table As DataTable
        Dim dtPOCLTable As DataTable
        Dim dtAME_SideValueTable As DataTable
        Dim dtAME_Result As DataTable

        Dim cn As SqlCeConnection
        Dim cmd As SqlCeCommand
        Dim dr As SqlCeDataReader

        ' Dates go into the SQL text as yyyy-MM-dd strings, so their format does not follow the
        ' current culture.
        strSQL = "Select * From tblMODES_Master Where db_date_accompanied >= '" & datQuarterFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) _
                    & "' and db_date_accompanied <= '" & datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "';"
        ' Uses the same date filter as the reader query below; these in-memory rows are what the
        ' inner loop walks for every matched record.
        dtMO_Master = QueryDatabaseForTable("tblMODES_Master", strSQL)

        strSQL = "Select * From tblPM2018 Where date_paid >= '" & datQuarterFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) _
                    & "' and date_paid <= '" & datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "';"
        ' Only payments dated within the quarter are loaded, so later date_paid lookups outside
        ' the quarter find nothing and add zero.
        dtPM2018Table = QueryDatabaseForTable("tblPM2018", strSQL)

        strSQL = "Select * From tblAME_POCL;"
        dtPOCLTable = QueryDatabaseForTable("tblAME_POCL", strSQL)

        strSQL = "Select * From tblAME_SideValue;"
        dtAME_SideValueTable = QueryDatabaseForTable("tblAME_SideValue", strSQL)

        strSQL = "Select * From tblSharedResult;"
        dtAME_Result = QueryDatabaseForTable("tblSharedResult", strSQL)

        blnBarred = False
        blnNotApplicablePOCL = False

        Dim strKey As String = String.Empty
        Dim strMO_Option As String = String.Empty
        Dim strMONumber As String = String.Empty
        Dim strDateAccompanied As String = String.Empty
        Dim strNetMO_Paid As String = String.Empty
        Dim decAmountPerMODE As Decimal = 0
        Dim decOwnerID_SubTotal As Decimal = 0
        ' One instance is created up front and reused to decrypt the option text of every emitted
        ' row.
        Dim clsSecurity As New MainSecurityManager

        strSQL = "Select * From tblMODES_Master Where db_date_accompanied >= '" & datQuarterFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) _
                    & "' and db_date_accompanied <= '" & datQuarterLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "';"
        cn = New SqlCeConnection(Utility.g_strConnectionString)

        Using cn
            cmd = New SqlCeCommand(strSQL, cn)
            Using cmd
                cn.Open()
                Try
                    dr = cmd.ExecuteReader()
                    Using dr
                        Do While dr.Read()
                            ' The key is concatenated without quotes, so DataTable.Select compares
                            ' it as a number; a db_key of 17 gives "db_key = 17".
                            strKey = "db_key = " & (dr("db_key")).ToString
                            drsMODES = dtAME_Result.Select(strKey)

                            ' Master rows with no shared-result match, or with a different owner,
                            ' are skipped entirely and produce no grid row.
                            If drsMODES.Length <> 0 Then
                                If drsMODES(0)(51) = strOwnerID Then
                                    ' Reset per matched record, so each grid row carries only its
                                    ' own record's sum.
                                    decOwnerID_SubTotal = 0
                                    ' IIf evaluates both branches, which is harmless here; DBNull
                                    ' columns become empty strings.
                                    strMO_Option = IIf(Not IsDBNull(drsMODES(0)(4)), drsMODES(0)(4), "")
                                    strMONumber = IIf(Not IsDBNull(drsMODES(0)(1)), drsMODES(0)(1), "")
                                    strDateAccompanied = IIf(Not IsDBNull(drsMODES(0)(2)), drsMODES(0)(2), "")
                                    strNetMO_Paid = IIf(Not IsDBNull(drsMODES(0)(3)), drsMODES(0)(3), "")

                                    strKey = "db_key_side_value <>" & dr("db_key").ToString
                                    drsAME_Result = dtMO_Master.Select(strKey, "mode_number")

                                    blnNotApplicablePOCL = False
                                    If Not IsDBNull(drsMODES(0)(62)) Then
                                        ' When this flag is True, the POCL and side-value
                                        ' eligibility checks below are bypassed. Only column 19
                                        ' then decides whether an amount counts.
                                        blnNotApplicablePOCL = drsMODES(0)(62)
                                    End If

                                    ' Each selected master row contributes the payments whose
                                    ' date_paid equals its first column, ordered by mode_number.
                                    For intCounter As Integer = 0 To drsAME_Result.GetUpperBound(0)
                                        'use its own date_paid to obtain its rate
                                        strKey = "date_paid = #" & CDate(drsAME_Result(intCounter)(0)).ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "#"

                                        ' The date literal is built with the invariant culture so
                                        ' the # delimited expression always parses as
                                        ' month/day/year.
                                        drs2018 = dtPM2018Table.Select(strKey, "date_paid")

                                        ' Reset per master row. It is then added to the record
                                        ' subtotal after the payment loop.
                                        decAmountPerMODE = 0

                                        For intIndex As Integer = 0 To drs2018.GetUpperBound(0)
                                            ' Column 20 chooses the lookup. When True, column 19
                                            ' is matched to a POCL mode_number; otherwise it is
                                            ' matched to a side-value number.
                                            If drs2018(intIndex)(20) Then
                                                strKey = "mode_number = " & drs2018(intIndex)(19).ToString
                                                drsMEPO = dtPOCLTable.Select(strKey)

                                                ' OrElse skips drsMEPO(0) when blnNotApplicablePOCL
                                                ' is True. An empty match otherwise leaves the
                                                ' entry uncounted.
                                                If drsMODES(0)(19) AndAlso (blnNotApplicablePOCL OrElse (drsMEPO.Length <> 0 AndAlso drsMEPO(0)(5))) Then
                                                    ' Column 11 holds the amount summed for an eligible
                                                    ' payment.
                                                    decAmountPerMODE += drs2018(intIndex)(11)
                                                End If
                                            Else
                                                strKey = "sidevalue_number = " & drs2018(intIndex)(19).ToString
                                                drsMEPO = dtAME_SideValueTable.Select(strKey)

                                                ' A side value whose column 1 equals 2 sets
                                                ' blnBarred to False; any other value sets it True.
                                                ' The payment then counts only when column 7 equals
                                                ' that flag. For example, column 1 = 2 and column 7
                                                ' = False counts.
                                                If drsMEPO.Length <> 0 Then blnBarred = IIf(drsMEPO(0)(1) = 2, False, True)
                                                If drsMODES(0)(19) AndAlso (blnNotApplicablePOCL OrElse (drsMEPO.Length <> 0 AndAlso drsMEPO(0)(7) = blnBarred)) Then
                                                    decAmountPerMODE += drs2018(intIndex)(11)
                                                End If
                                            End If
                                        Next intIndex

                                        decOwnerID_SubTotal += decAmountPerMODE
                                    Next intCounter

                                    ' Zero and negative subtotals are not shown and do not change
                                    ' the totals.
                                    If decOwnerID_SubTotal > 0 Then
                                        ' fg1 is filled first. Once it holds nine rows, every
                                        ' later qualifying record goes to fg2 instead. For
                                        ' example, the tenth qualifying record is the first row of
                                        ' fg2.
                                        If fg1.Rows.Count >= 9 Then
                                            fg2.Rows.Add()
                                            ' Column 1 stays blank when the option text is empty,
                                            ' since decryption is attempted only for non-empty
                                            ' values.
                                            If strMO_Option.Length > 0 Then fg2(fg2.Rows.Count - 1, 1) = clsSecurity.StringDecrypt(strMO_Option, g_MSGText)
                                            fg2(fg2.Rows.Count - 1, 2) = strDateAccompanied
                                            fg2(fg2.Rows.Count - 1, 3) = strNetMO_Paid
                                            fg2(fg2.Rows.Count - 1, 4) = strMONumber
                                            ' The grid shows the subtotal with two decimals, while
                                            ' the page total keeps the unrounded Decimal.
                                            fg2(fg2.Rows.Count - 1, 5) = FormatNumber(decOwnerID_SubTotal, 2)
                                            dblTotalPage2 += decOwnerID_SubTotal
                                        Else
                                            fg1.Rows.Add()
                                            If strMO_Option.Length > 0 Then fg1(fg1.Rows.Count - 1, 1) = clsSecurity.StringDecrypt(strMO_Option, g_MSGText)
                                            fg1(fg1.Rows.Count - 1, 2) = strDateAccompanied
                                            fg1(fg1.Rows.Count - 1, 3) = strNetMO_Paid
                                            fg1(fg1.Rows.Count - 1, 4) = strMONumber
                                            fg1(fg1.Rows.Count - 1, 5) = FormatNumber(decOwnerID_SubTotal, 2)
                                            dblTotalPage1 += decOwnerID_SubTotal
                                        End If
                                    End If
                                End If
                            End If
                        Loop
                    End Using
                Catch ex As Exception

                Finally
                    ' The connection is closed whether or not reading throws. Because the Catch is
                    ' empty, rows and totals already added before an exception remain with the
                    ' caller.
                    cn.Close()
                End Try
            End Using
        End Using
    End Sub
End Module
