' Builds a quarterly state wage listing for two grids. It loads year-to-date pay rows, check
' detail rows and lookup tables into memory, then reads distinct employees from a report query.
' For each employee whose W2 record matches the current state, it sums qualifying check amounts
' for each pay row. Pay dated before the quarter only advances a running year-to-date figure,
' while in-quarter pay adds to the quarter total and, up to the state wage cap, to the taxable
' portion. The first ten reported employees fill fg1 and later ones fill fg2, with matching totals
' added into htTotalWages.
Imports System.Data.SqlServerCe
Imports WELSANOR
Module Module_SD
    ''' <summary>
    ''' htTotalWages keys 0 and 1 (fg1 totals) and keys 2 and 3 (fg2 totals) are added to rather
    ''' than reset, so the caller controls their starting values.
    ''' </summary>
    Friend Sub Retrieve_SD_21_Infomation(ByRef fg1 As C1.Win.C1FlexGrid.C1FlexGrid, ByRef fg2 As C1.Win.C1FlexGrid.C1FlexGrid, ByRef htTotalWages As Hashtable, ByVal datQuarterFirstDay As Date, ByVal datQuarterLastDay As Date)
        Dim l_strState As String = g_strState
        fg1.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
        fg1.Rows.Count = 0
        fg2.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
        fg2.Rows.Count = 0
        ' The queries start at January 1 of g_Year rather than at the quarter start, so earlier
        ' pay in the year can count toward the state wage cap.
        Dim l_datFirstDay As New Date(g_Year, 1, 1)
        Dim strFilter As String = String.Empty
        strFilter = "and " & "{pyhdr.system-date} >= Date(""" & l_datFirstDay.ToShortDateString & """) AND {pyhdr.system-date} <= Date(""" & datQuarterLastDay.ToShortDateString & """)"


        Dim dtGrossWages As DataTable = QueryDatabaseForTable("eS1546W2view", strFilter)
        strFilter = "and (cyhdr_chk_rec = 'Y' or pyhdr_chk_calc = 'Y') AND cyhdr_system_date >= Date(""" & l_datFirstDay.ToShortDateString & """) AND cyhdr_system_date <= Date(""" & datQuarterLastDay.ToShortDateString & """)"
        Dim dtCheckRecovery As DataTable = QueryDatabaseForTable("php_ytd_pyhdr", strFilter)

        strFilter = ""
        Dim dtMSGCheckRecovery As DataTable = QueryDatabaseForTable("MSGSlip", strFilter)
        strFilter = ""
        Dim dtEmpMaster As DataTable = QueryDatabaseForTable("empmaster", strFilter)
        strFilter = ""
        Dim dtW2info As DataTable = QueryDatabaseForTable("W2master", strFilter)

        Dim blnFlagReportNonSLA As Boolean = False
        Dim blnCheckHandWriteSLA As Boolean = False
        Dim strStr As String = String.Empty
        Dim strEINSSN As String = String.Empty
        Dim curMSGNetCheck As Decimal = 0.0
        Dim curStateWorkInQauarter2Wage As Decimal = 0.0
        Dim curStateWorkInQuarter1Wage As Decimal = 0.0
        Dim curQuarter1TotalTaxwage As Decimal = 0.0
        Dim curTotalWage As Decimal = 0.0
        Dim curLocalWage As Decimal = 0.0

        ' This is the annual taxable wage cap for the state and year, and each employee's
        ' in-quarter taxable wage is limited by what remains below it.
        Dim curStateMaxWage As Decimal = GetStateSetupInfo(g_Year, l_strState, enumStateSetupInfo.TaxWage)

        Dim st As New WELSANOR.MainSecurityManager

        ' The SQL fills a temp table from sareport for the quarter and selects distinct employee
        ' rows from it, so the loop below makes one pass per employee.
        strFilter = "SELECT s20.envelope, s20.* ,w2master.* , w2details.* into #sa20  FROM sareport('W2DetailFile','" & datQuarterFirstDay.ToShortDateString & "','" & datQuarterLastDay.ToShortDateString & "') s20 selecT distinct envelope, [social-security-number], [name-employee], [payroll-number],  [location], ssn, pens, legislature_code, dept_spacial_information  from #sa20 drop table #sa20 "

        Using l_conn As New SqlCeConnection(g_strConnectionString)
            Using l_cmd As New SqlCeCommand(strFilter, l_conn)
                Try
                    l_conn.Open()
                    Using l_DataReader As SqlCeDataReader = l_cmd.ExecuteReader

                        While l_DataReader.Read
                            Dim drw() As DataRow

                            strStr = "ssn = '" & l_DataReader.Item("ssn").ToString & "'"
                            drw = dtW2info.Select(strStr)

                            ' Only employees with a W2 record whose column 51 equals the current
                            ' state are reported, and all others are skipped.
                            If drw.Length <> 0 AndAlso drw(0).Item(51) = l_strState Then
                                ' These accumulators reset for each employee, and
                                ' curStateWorkInQauarter2Wage holds the running year-to-date
                                ' taxable wage that is checked against the cap.
                                curQuarter1TotalTaxwage = 0.0
                                curStateWorkInQauarter2Wage = 0.0
                                curStateWorkInQuarter1Wage = 0.0

                                strEINSSN = CType(IIf(Not IsDBNull(drw(0).Item(4)), drw(0).Item(4), ""), String)

                                strStr = "slipSSN = '" & l_DataReader.Item("ssn").ToString & "'"
                                ' Sorting by slipDatePay matters because the cap is applied in
                                ' date order, so earlier checks use up the remaining cap first.
                                Dim drMSG() As DataRow = dtGrossWages.Select(strStr, "slipDatePay")

                                If Not IsDBNull(drw(0).Item(62)) Then
                                    blnCheckHandWriteSLA = drw(0).Item(62)
                                Else
                                    blnCheckHandWriteSLA = False
                                End If


                                For i As Integer = 0 To drMSG.GetUpperBound(0)

                                    strStr = "Pyhdr_SSN = '" & drMSG(i).Item(0).ToString & "'"
                                    Dim drSD As DataRow() = dtCheckRecovery.Select(strStr, "PAYSDTL_AGY_USE_CODE")

                                    ' This holds the sum of qualifying detail amounts (column 11)
                                    ' for this one pay row.
                                    curMSGNetCheck = 0.0

                                    For j As Integer = 0 To drSD.GetUpperBound(0)
                                        Dim dr() As DataRow

                                        ' Column 20 chooses the lookup that decides whether a
                                        ' detail row counts: MSGSlip column 5 when true, otherwise
                                        ' empmaster column 7 compared with the reporting flag.
                                        ' Both paths also require W2 column 19 to be true, unless
                                        ' nothing qualifies.
                                        If drSD(j).Item(20) Then

                                            strStr = "Number = '" & drSD(j).Item(19).ToString & "'"
                                            dr = dtMSGCheckRecovery.Select(strStr)
                                            If (drw(0).Item(19) AndAlso (blnCheckHandWriteSLA Or dr(0).Item(5))) = False Then
                                            Else
                                                curMSGNetCheck = curMSGNetCheck + drSD(j).Item(11)
                                            End If

                                        Else

                                            strStr = "Number = '" & drSD(j).Item(19).ToString & "'"
                                            dr = dtEmpMaster.Select(strStr)
                                            ' When empmaster column 1 equals 2, column 7 must be
                                            ' false for the row to count; otherwise it must be
                                            ' true, unless the hand-write flag is set.
                                            blnFlagReportNonSLA = CType(IIf(dr(0).Item(1) = 2, False, True), Boolean)

                                            If (drw(0).Item(19) AndAlso (blnCheckHandWriteSLA Or dr(0).Item(7) = blnFlagReportNonSLA)) = False Then
                                            Else
                                                curMSGNetCheck = curMSGNetCheck + drSD(j).Item(11)
                                            End If

                                        End If

                                    Next

                                    ' Pay dated before the quarter only raises the running
                                    ' year-to-date total, so it uses up cap without appearing in
                                    ' the quarter figures.
                                    If drMSG(i).Item(3) < datQuarterFirstDay Then
                                        curStateWorkInQauarter2Wage = curStateWorkInQauarter2Wage + curMSGNetCheck

                                    Else

                                        curQuarter1TotalTaxwage = curQuarter1TotalTaxwage + curMSGNetCheck

                                        If curMSGNetCheck > 0 Then

                                            ' For example, with a cap of 9000, a year-to-date of
                                            ' 8500 and a 1000 check adds 500 taxable and brings
                                            ' the year-to-date to 9000, which leaves 500 reported
                                            ' as excess. Once the year-to-date is at or above
                                            ' 9000, nothing more is taxable.
                                            If curStateWorkInQauarter2Wage >= curStateMaxWage Then

                                            ElseIf (curStateWorkInQauarter2Wage + curMSGNetCheck <= curStateMaxWage) Then

                                                curStateWorkInQuarter1Wage = curStateWorkInQuarter1Wage + curMSGNetCheck
                                                curStateWorkInQauarter2Wage = curStateWorkInQauarter2Wage + curMSGNetCheck

                                            Else

                                                curStateWorkInQuarter1Wage = curStateWorkInQuarter1Wage + (curStateMaxWage - curStateWorkInQauarter2Wage)
                                                curStateWorkInQauarter2Wage = curStateWorkInQauarter2Wage + (curStateMaxWage - curStateWorkInQauarter2Wage)

                                            End If
                                        End If
                                    End If

                                Next

                                If curQuarter1TotalTaxwage > 0 Or curStateWorkInQuarter1Wage > 0 Then
                                    ' fg1 starts with zero rows, so the first ten reported
                                    ' employees go to fg1 and every later one goes to fg2.
                                    If fg1.Rows.Count >= 10 Then
                                        fg2.Rows.Add()
                                        If strEINSSN.Length > 0 Then
                                            ' The stored identifier is passed through
                                            ' StringDecrypt with g_MSGText before display, and an
                                            ' empty value leaves column 1 blank.
                                            fg2(fg2.Rows.Count - 1, 1) = st.StringDecrypt(strEINSSN, g_MSGText)
                                        End If
                                        fg2(fg2.Rows.Count - 1, 2) = drw(0).Item(2) & " " & drw(0).Item(1)
                                        fg2(fg2.Rows.Count - 1, 3) = FormatNumber(curQuarter1TotalTaxwage, 2)
                                        ' Column 4 is the in-quarter wage above the cap, computed
                                        ' as the quarter total minus the taxable portion.
                                        fg2(fg2.Rows.Count - 1, 4) = FormatNumber(curQuarter1TotalTaxwage - curStateWorkInQuarter1Wage, 2)

                                        htTotalWages.Item(2) += curQuarter1TotalTaxwage
                                        htTotalWages.Item(3) += (curQuarter1TotalTaxwage - curStateWorkInQuarter1Wage)
                                    Else
                                        fg1.Rows.Add()
                                        If strEINSSN.Length > 0 Then
                                            fg1(fg1.Rows.Count - 1, 1) = st.StringDecrypt(strEINSSN, g_MSGText)
                                        End If
                                        fg1(fg1.Rows.Count - 1, 2) = drw(0).Item(2) & " " & drw(0).Item(1)
                                        fg1(fg1.Rows.Count - 1, 3) = FormatNumber(curQuarter1TotalTaxwage, 2)
                                        fg1(fg1.Rows.Count - 1, 4) = FormatNumber(curQuarter1TotalTaxwage - curStateWorkInQuarter1Wage, 2)

                                        htTotalWages.Item(0) += curQuarter1TotalTaxwage
                                        htTotalWages.Item(1) += (curQuarter1TotalTaxwage - curStateWorkInQuarter1Wage)
                                    End If

                                End If

                            End If

                        End While

                    End Using

                Catch ex As Exception

                Finally
                    ' This closes the connection whether or not reading failed, and rows already
                    ' added to the grids remain.
                    l_conn.Close()
                End Try
            End Using
        End Using

    End Sub

End Module
