' Totals the wages that one tax flag marks as subject to tax over a pay-date range, and looks up
' the yearly wage cap for a tax type. GetWagesSubjectToTax first uses the two Load methods to fill
' two dictionaries of twelve-slot flag arrays. One is keyed by employee number and the other by
' the ID of a taxes-subject row. It then walks every check paid in the range. A check adds to the
' total only when its employee's flag in slot eFlag is nonzero, and within it only the detail
' amounts whose item flag in the same slot is nonzero, so both loaders must fill their slots in
' the same enumFlag order.
Imports System
Imports System.Collections.Generic
Imports System.Data.SqlServerCe
Imports WindowsApplication_PR.Utility

Partial Module Module_Calculation
    ''' <summary>
    ''' Fills the caller's dictionary with twelve subject flags per EmployeeNumber. Errors are
    ''' passed on to the caller.
    ''' </summary>
    Friend Sub LoadEmployeeSubjectFlagsInformation(ByRef dictionaryEmployee As Dictionary(Of Long, Integer()))
        Dim strSQL As String = String.Empty
        ' The columns are read back by name, so reordering this SELECT list moves no slot; the
        ' slot order is set only by the array literal below.
        strSQL = "SELECT tblEmployees.EmployeeNumber," & _
                 "tblEmployees.FederalDoesSubjectToSocialSecurity," & _
                 "tblEmployees.FederalDoesSubjectToMedicare," & _
                 "tblEmployees.FederalDoesSubjectToFUTA," & _
                 "tblEmployees.StateDoesSubjectToSIT," & _
                 "tblEmployees.StateDoesSubjectToSUI," & _
                 "tblEmployees.LocalDoesSubjectToLocalTax," & _
                 "tblEmployees.AlternateDoesSubjectToSocialSecurity," & _
                 "tblEmployees.AlternateDoesSubjectToMedicare," & _
                 "tblEmployees.AlternateDoesSubjectToFUTA," & _
                 "tblEmployees.LocalStateID FROM tblEmployees"

        ' The connection is opened inside Try so that the Finally closes it even when the reader
        ' or an Add throws; the Using blocks then dispose it.
        Using conn As New SqlCeConnection(g_strConnectionString)
            Using comm As New SqlCeCommand(strSQL, conn)
                Try
                    conn.Open()

                    Using hReader As SqlCeDataReader = comm.ExecuteReader
                        Do While hReader.Read()
                            ' The slot order must match enumFlag, because callers index this array
                            ' with eFlag. Slots 9 and 10 are always 0, so an eFlag of 9 or 10
                            ' never counts an employee as subject. A repeated EmployeeNumber makes
                            ' Add throw, and the error is passed on to the caller.
                            dictionaryEmployee.Add(CLng(hReader("EmployeeNumber")), New Integer(11) {CInt(hReader("FederalDoesSubjectToSocialSecurity")),
                                CInt(hReader("FederalDoesSubjectToMedicare")),
                                CInt(hReader("FederalDoesSubjectToFUTA")),
                                CInt(hReader("StateDoesSubjectToSIT")),
                                CInt(hReader("StateDoesSubjectToSUI")),
                                CInt(hReader("LocalDoesSubjectToLocalTax")),
                                CInt(hReader("AlternateDoesSubjectToSocialSecurity")),
                                CInt(hReader("AlternateDoesSubjectToMedicare")),
                                CInt(hReader("AlternateDoesSubjectToFUTA")),
                                0,
                                0,
                                CInt(hReader("LocalStateID"))})
                        Loop
                    End Using
                Catch ex As System.Exception
                    ' Throw with no argument rethrows the same exception with its original stack
                    ' trace, so the caller sees where the read failed.
                    Throw

                Finally
                    conn.Close()
                End Try
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Fills the caller's dictionary with twelve subject flags per pay or deduction item. Errors
    ''' are passed on to the caller.
    ''' </summary>
    Friend Sub LoadSubjectFlagsInformation(ByRef dictionaryPayAndPreTax As Dictionary(Of Long, Integer()))
        Dim arryRows As DataRow()
        Dim strWorkOn As String = String.Empty
        Dim strSQL As String = String.Empty

        'Use filter to reduce processing time
        Dim datPayCodes As DataTable = QueryDatabaseForTable(tableName:="tblPreTaxPayItems",
                                                             queryCommand:="ID ASC")

        'Use filter to reduce processing time
        Dim datDeductionCodes As DataTable = QueryDatabaseForTable(tableName:="tblPreTaxDeductions",
                                                                   queryCommand:="ID ASC")
        ' Both code tables are fully loaded before this reader opens, so each taxes-subject row is
        ' matched in memory with DataTable.Select rather than by another query.
        strSQL = "SELECT * From Table_TaxesSubjectToAndLimit"

        Using conn As New SqlCeConnection(g_strConnectionString)
            Using comm As New SqlCeCommand(strSQL, conn)
                Try
                    conn.Open()

                    Using hReader As SqlCeDataReader = comm.ExecuteReader
                        Do While hReader.Read()
                            ' Any IsPayItem value other than 1 falls to the deduction branch, so
                            ' the flags are then taken from the deduction codes instead.
                            If hReader("IsPayItem") = 1 Then
                                ' The filter is built from PreTaxCodeID, for example "ID = 7";
                                ' Select may return several rows, but only the first is copied.
                                strWorkOn = "ID = " & hReader("PreTaxCodeID").ToString()
                                arryRows = datPayCodes.Select(strWorkOn)
                                ' Pay item flags are copied by column position, columns 0 through
                                ' 11 into slots 0 through 11, so this table's column order must
                                ' follow enumFlag.
                                If arryRows.Length <> 0 Then
                                    ' The key is this table's ID, not PreTaxCodeID. A duplicate ID
                                    ' throws, and the error is passed on to the caller. A row
                                    ' whose PreTaxCodeID matches no code is skipped and gets no
                                    ' entry.
                                    dictionaryPayAndPreTax.Add(CLng(hReader("ID")), New Integer(11) {arryRows(0)(0),
                                                                                                     arryRows(0)(1),
                                                                                                     arryRows(0)(2),
                                                                                                     arryRows(0)(3),
                                                                                                     arryRows(0)(4),
                                                                                                     arryRows(0)(5),
                                                                                                     arryRows(0)(6),
                                                                                                     arryRows(0)(7),
                                                                                                     arryRows(0)(8),
                                                                                                     arryRows(0)(9),
                                                                                                     arryRows(0)(10),
                                                                                                     arryRows(0)(11)})
                                End If
                            Else
                                strWorkOn = "ID = " & hReader("PreTaxCodeID").ToString()
                                arryRows = datDeductionCodes.Select(strWorkOn)
                                If arryRows.Length <> 0 Then
                                    ' Deduction flags come from columns 2 through 13, two
                                    ' positions later than pay items, so slot n takes column n +
                                    ' 2; changing either table's column order shifts every flag it
                                    ' supplies.
                                    dictionaryPayAndPreTax.Add(CLng(hReader("ID")), New Integer(11) {arryRows(0)(2),
                                                                                                     arryRows(0)(3),
                                                                                                     arryRows(0)(4),
                                                                                                     arryRows(0)(5),
                                                                                                     arryRows(0)(6),
                                                                                                     arryRows(0)(7),
                                                                                                     arryRows(0)(8),
                                                                                                     arryRows(0)(9),
                                                                                                     arryRows(0)(10),
                                                                                                     arryRows(0)(11),
                                                                                                     arryRows(0)(12),
                                                                                                     arryRows(0)(13)})
                                End If
                            End If
                        Loop
                    End Using
                Catch ex As System.Exception
                    Throw

                Finally
                    conn.Close()
                End Try
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Returns how much of curWages still fits under curMaxWages once curTotalWages has been
    ''' counted. With a cap of 7000 and a total of 6500, wages of 1000 give 500 and wages of 300
    ''' give all 300. With a total of 7200, the result is 0.
    ''' </summary>
    Private Function Delta(curMaxWages As Decimal, curTotalWages As Decimal, ByVal curWages As Decimal) As Decimal
        Dim decDelta As Decimal = 0D
        ' This branch is empty, so decDelta stays 0. A total exactly equal to the cap skips it but
        ' lands in the next branch, where the difference is 0, so the result is 0 either way.
        If curMaxWages < curTotalWages Then

        ElseIf curMaxWages < curTotalWages + curWages Then
            'WE GOT A SPECIAL CASE HERE
            decDelta = curMaxWages - curTotalWages
        Else
            decDelta = curWages
        End If
        Return decDelta
    End Function
    ''' <summary>
    ''' Sums the subject detail amounts over the checks whose period pay date lies between
    ''' datFirstDay and datLastDay inclusive. With no check in the range, or none whose employee is
    ''' flagged, the result is 0.
    ''' </summary>
    Friend Function GetWagesSubjectToTax(datFirstDay As Date,
                                         datLastDay As Date,
                                         eFlag As enumFlag,
                                         eMaxLimit As enumTypeMaxWages,
                                         Optional eEmployeeSelect As enumEmployeeSelect = enumEmployeeSelect.All,
                                         Optional strEmpID As String = "",
                                         Optional strDepartment As String = "",
                                         Optional strState As String = "",
                                         Optional blnPosting As Boolean = False) As Decimal

        Dim strWorkOn As String = String.Empty
        Dim strSQL As String = String.Empty
        Dim strYTDWorkOn As String = String.Empty
        Dim blnIsCheckOnThePayroll As Boolean
        Dim blnTaxIsWorked As Boolean
        Dim blnIsEmployeeOnThePayroll As Boolean
        Dim datFirstDayOfTheYear As Date
        Dim strCurrentYear As String
        Dim datPayrollPeriod As DataTable
        Dim datPayrollPeriodDetail As DataTable
        Dim datEmployeeDetail As DataTable
        Dim curMaxLimit As Decimal
        Dim dictionaryEmployee As Dictionary(Of Long, Integer())
        Dim dictionaryPayAndPreTax As Dictionary(Of Long, Integer())
        Dim arryRows As DataRow()
        Dim arryRowsTotal As DataRow()
        Dim arryRowsFilterd As DataRow()
        Dim curReturn As Decimal
        Dim curTotalWages As Decimal
        Dim flgNofTaxes As Integer
        Dim curTotalAmountPerPeriod As Decimal
        dictionaryEmployee = New Dictionary(Of Long, Integer())
        dictionaryPayAndPreTax = New Dictionary(Of Long, Integer())
        curMaxLimit = 0D
        curTotalWages = 0D
        blnIsCheckOnThePayroll = False
        blnTaxIsWorked = False
        blnIsEmployeeOnThePayroll = False
        flgNofTaxes = 0
        datFirstDayOfTheYear = New Date(datLastDay.Year, 1, 1)
        ' The year of datLastDay, not datFirstDay, picks the cap year, so a range that crosses
        ' into a new year uses the later year's limit.
        strCurrentYear = datLastDay.Year.ToString

        If blnPosting Then
            ' Dates are written in invariant yyyy-MM-dd form so the SQL literal does not depend on
            ' the machine's culture; every range query below uses the same form.
            strWorkOn = "SELECT ID FROM PayrollPeriods WHERE PayDate BETWEEN '" & datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' ORDER BY PayDate DESC"
        Else
            strWorkOn = "SELECT ID FROM PayrollPeriods WHERE PayDate BETWEEN '" & datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' ORDER BY PayDate DESC"
        End If

        datPayrollPeriodDetail = QueryDatabaseForTable(tableName:="PayrollPeriods", queryCommand:=strWorkOn)

        ' Detail rows are limited to periods paid in the range; the loop below filters them in
        ' memory by PayrollPeriodID and EmployeeNumber.
        strWorkOn = "SELECT PayrollPeriodsDetail.* FROM PayrollPeriodsDetail WHERE PayrollPeriodsDetail.PayRollPeriodID IN (SELECT ID FROM PayrollPeriods WHERE PayDate BETWEEN '" & datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "')"

        datEmployeeDetail = QueryDatabaseForTable(tableName:="PayrollPeriodsDetail", queryCommand:=strWorkOn)

        strWorkOn = "SELECT * FROM PayrollPeriods"

        ' Only the EmployeeID choice narrows the periods, to those with a detail row for strEmpID.
        ' Every other choice leaves strSQL empty, so datPayrollPeriod holds all periods, just as
        ' with All.
        Select Case CType(eEmployeeSelect, enumEmployeeSelect)
            Case enumEmployeeSelect.EmployeeID
                ' Single quotes are doubled so that a value such as A'B becomes A''B inside the
                ' SQL literal.
                strSQL = " WHERE ID IN (SELECT PayRollPeriodID FROM PayrollPeriodsDetail WHERE PayrollPeriodsDetail.EmployeeNumber = '" & Replace(strEmpID, "'", "''") & "')"

            Case enumEmployeeSelect.All
                strSQL = ""
            Case enumEmployeeSelect.Department
                strSQL = ""
            Case enumEmployeeSelect.Location
                strSQL = ""
            Case enumEmployeeSelect.Contract
                strSQL = ""
            Case enumEmployeeSelect.Job
                strSQL = ""
            Case enumEmployeeSelect.ClassificationLevel
                strSQL = ""
            Case enumEmployeeSelect.EmployeeStatusType
                strSQL = ""
            Case Else
                strSQL = ""
        End Select

        datPayrollPeriod = QueryDatabaseForTable(tableName:="PayrollPeriods", queryCommand:=strWorkOn & strSQL)

        ' Each row pairs a check with its period, limited to pay dates in the range; this reader
        ' drives the whole total.
        strSQL = "SELECT tblChecks.*, PayrollPeriods.* FROM tblChecks INNER JOIN PayrollPeriods ON tblChecks.PayrollPeriodID=PayrollPeriods.ID WHERE PayrollPeriods.PayDate BETWEEN '" & datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"

        Using conn As New SqlCeConnection(g_strConnectionString)
            Using comm As New SqlCeCommand(strSQL, conn)
                Try
                    conn.Open()

                    ' The flag dictionaries are filled before the reader opens, each through its
                    ' own connection, so every lookup in the loop sees complete data.
                    LoadEmployeeSubjectFlagsInformation(dictionaryEmployee)
                    LoadSubjectFlagsInformation(dictionaryPayAndPreTax)
                    'WE GOT TO SEE WHAT ITEM IS FOR MAX LIMIT
                    If eMaxLimit = enumTypeMaxWages.None_Limit Then
                        ' With no limit type, no cap is read and curMaxLimit stays 0.
                        blnTaxIsWorked = True
                    Else
                        ' The cap is read for the year of datLastDay and for strState;
                        ' GetMaxLimitInformation returns 0 on any error rather than throwing.
                        curMaxLimit = GetMaxLimitInformation(eMaxLimit, strCurrentYear, strState)
                    End If

                    Using hReader As SqlCeDataReader = comm.ExecuteReader
                        Do While hReader.Read()

                            strWorkOn = "ID = " & hReader("ID").ToString()

                            ' A check is counted only when the ID read from the joined row is in
                            ' datPayrollPeriod, which is how the EmployeeID choice limits the
                            ' periods.
                            arryRowsFilterd = datPayrollPeriod.Select(strWorkOn)
                            'WE GOT TO EVALUATE POSTING
                            If arryRowsFilterd.Length <> 0 Then

                                ' A check whose employee number has no entry in dictionaryEmployee
                                ' is skipped and adds nothing.
                                If dictionaryEmployee.ContainsKey(CLng(hReader("EmployeeNumber"))) Then
                                    'WE ARE GOING TO SELECT ROWS AND CHECKS PER ROW....IF CHECKS ARE ALL 0 WE ARE GOING 
                                    'TO EXCLUDE THIS ROW
                                    Dim arryEmp As Integer() = dictionaryEmployee(CLng(hReader("EmployeeNumber")))
                                    ' eFlag is used directly as an array index, so its value must
                                    ' lie from 0 to 11, or the lookup throws and is rethrown.
                                    blnIsEmployeeOnThePayroll = CBool(IIf(arryEmp(eFlag) = 0, False, True))
                                    ' curReturn is reset for each check so that only this check's
                                    ' amounts are added to curTotalWages.
                                    curReturn = 0.0

                                    strWorkOn = "CheckID = " & hReader("CheckID").ToString()
                                    ' The first column of each matching row is used below as a
                                    ' payroll period ID.
                                    arryRows = datPayrollPeriodDetail.Select(strWorkOn, "CheckID ASC")


                                    If blnIsEmployeeOnThePayroll Then

                                        ' When no row matches, GetUpperBound returns -1 and the
                                        ' loop does not run, so the check adds 0.
                                        For intCounter = 0 To arryRows.GetUpperBound(0)

                                            ' The employee number is written as a quoted literal
                                            ' with any single quote doubled, the same escaping
                                            ' used for strEmpID.
                                            strWorkOn = "PayrollPeriodID = " & arryRows(intCounter)(0).ToString() & " AND EmployeeNumber = '" & Replace(hReader("EmployeeNumber").ToString(), "'", "''") & "'"

                                            arryRowsFilterd = datEmployeeDetail.Select(strWorkOn, "EmployeeNumber ASC")

                                            curTotalAmountPerPeriod = 0D
                                            For intCounterX = 0 To arryRowsFilterd.GetUpperBound(0)
                                                ' A detail row whose item ID (column 19) has no
                                                ' entry in the pay and deduction flags throws here.
                                                ' The Catch below then passes the error on to the
                                                ' caller.
                                                arryEmp = dictionaryPayAndPreTax(CLng(arryRowsFilterd(intCounterX)(19)))
                                                ' The item counts when its own flag in the same
                                                ' eFlag slot is nonzero. This reuses arryEmp and
                                                ' blnTaxIsWorked, so after this point neither holds
                                                ' the employee's flags or the None_Limit setting.
                                                blnTaxIsWorked = CBool(IIf(arryEmp(eFlag) = 0, False, True))

                                                If blnTaxIsWorked Then
                                                    ' Column 11 holds the amount added. For example, a
                                                    ' period with a 1000 item that is flagged and a 200
                                                    ' item that is not adds 1000.
                                                    curTotalAmountPerPeriod += arryRowsFilterd(intCounterX)(11)
                                                End If
                                            Next

                                            ' Each period's subtotal is added to this check's
                                            ' total before the next matching row is read.
                                            curReturn += curTotalAmountPerPeriod

                                        Next

                                    End If

                                    curTotalWages += curReturn

                                End If


                            End If
                        Loop
                    End Using
                    ' Returning inside Try still runs the Finally, so the connection is closed
                    ' before the total reaches the caller.
                    Return curTotalWages

                Catch ex As Exception
                    ' Any failure, including a missing item flag or a failed load, is passed on to
                    ' the caller.
                    Throw
                Finally
                    conn.Close()
                End Try
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Maps a limit type, a year and a state name to a cap. States are matched by their exact names
    ''' as spelled in the Case lists, so a name spelled any other way falls through to the default.
    ''' </summary>
    Friend Function GetMaxLimitInformation(eMaxLimit As enumTypeMaxWages, strYear As String, Optional strState As String = "") As Decimal
        Dim curMaxLimit As Decimal = 0D
        ' CType on strYear throws for a year string that is not a number, and the Catch turns that
        ' into a cap of 0.
        Try

            Select Case eMaxLimit
                Case enumTypeMaxWages.FUTA
                    curMaxLimit = GetEmployerFUTATaxLimit(strYear)

                Case enumTypeMaxWages.IncomeEmployeeOrEmployerLimit
                    curMaxLimit = GetEmployeeSocialSecurityTaxLimit(strYear)

                Case enumTypeMaxWages.SUI

                    ' Only the listed states get an SUI cap; any other state name, including an
                    ' empty one, leaves curMaxLimit at 0.
                    Select Case strState

                        Case "Alabama", "Connecticut", "Idaho", "Louisana"

                            ' The third argument passed to GetStateSetupInfo selects which setup
                            ' value is read; these states pass 5 and the case below passes 14.
                            curMaxLimit = GetStateSetupInfo(CType(strYear, Integer), strState, 5)

                        Case "Massachosset"
                            curMaxLimit = GetStateSetupInfo(CType(strYear, Integer), strState, 14)

                    End Select

                Case enumTypeMaxWages.SIT

                    Select Case strState

                        Case "South Carolina", "Virginia", "Alabama", "Connecticut", "Idaho", "Louisana", "Maine",
                             "Maryland", "Mississippi", "Nebraska", "New Hampshire",
                             "Ohio", "South Dakota", "Texas", "Wisconsin", "Wyoming", "Michigan"
                            curMaxLimit = GetStateSetupInfo(CType(strYear, Integer), strState, 3)

                        Case "CA"
                            curMaxLimit = GetStateSetupInfo(CType(strYear, Integer), strState, 1)
                        ' Unlike SUI, SIT always reads a value: any unlisted name, including an
                        ' empty strState, passes 2.
                        Case Else
                            curMaxLimit = GetStateSetupInfo(CType(strYear, Integer), strState, 2)
                    End Select
                ' These four types read from the federal table, passing the limit type itself to
                ' choose the entry.
                Case enumTypeMaxWages.WC,
                  enumTypeMaxWages.StandardDeduction,
                  enumTypeMaxWages.AdditionalStandardDeduction,
                  enumTypeMaxWages.HeadOfHouseHoldAdditionalStandardDeduction

                    'WE GOT ALSO MAX LIMIT HERE!
                    curMaxLimit = GetFromFederalTableInfo(strYear, eMaxLimit)

            End Select
            ' Any limit type not handled above, such as None_Limit, returns 0.
            Return curMaxLimit
        Catch ex As Exception
            ' Errors are not passed on here, so to the caller a failed lookup looks the same as a
            ' real cap of 0.
            Return 0D
        End Try
    End Function
End Module
