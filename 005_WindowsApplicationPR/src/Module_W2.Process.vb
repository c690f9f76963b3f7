' Builds one W-2 statement object for each qualifying employee detail row in the year held in
' g_Year, then saves those statements and any extra state rows. Hour, tax, sick, meal and
' description tables are loaded once before a reader walks the employee detail query, and each
' reader row is matched to them in memory by employee ID and ledger IDs. Each vacation row leads
' to change rows, whose amounts are routed into wage and code boxes by the employee's taxability
' flags, and to tax rows, whose amounts go to the withholding boxes. AddNewCodeForBox12,
' AddNewCodeForBox14 and AddNewState fill coded slots and spill extra states into three parallel
' arrays that are reset for each employee. The statement list and the extra state list grow across
' the whole run and are saved in a Finally block, statements first.
#Region "Imports"

Imports System.Data.SqlServerCe

#End Region

Partial Module Module_W2

#Region "Process Methods For W_2 Forms"

    ''' <summary>
    ''' Method to process the W_2 Forms
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub Process_W2_New()
        ' Builds one statement per qualifying reader row for g_Year, then saves the statements and
        ' extra state rows. Errors are shown in a message box rather than passed to the caller.
        Dim bolUseMinimumLastWeek As Boolean
        ' The range runs from the first day of g_Year to the last day, both at midnight. datEnd is
        ' moved to the end of its day further down, before any criteria use it.
        Dim datStart As DateTime = New DateTime(g_Year, 1, 1)
        Dim datEnd As DateTime = New DateTime(g_Year, 12, 31)
        ' strCriteria is reused for every table filter and then for the reader's SQL text, so each
        ' assignment replaces the previous one rather than adding to it.
        Dim strCriteria As String
        ' This year text is passed to both save calls in the Finally block, so statements and
        ' extra state rows are stored under the same year.
        Dim strW2Year As String = g_Year.ToString()

        strCriteria = String.Empty
        ' This is a per-employee flag. It is reset again at the start of each qualifying employee
        ' and set only by the later-year TypeDays 5 test in the change-row loop.
        bolUseMinimumLastWeek = False

        ' This Try catches failures in the table queries and when opening the connection. Errors
        ' inside the reader loop are caught by the inner Try instead, and only that path still
        ' reaches the save calls.
        Try
            ' These accumulators are declared outside the reader loop, so they keep their values
            ' between employees unless reset. The employee-level reset and the per-change-row
            ' reset further down handle that.
            Dim numTotalVacPay As Decimal = 0D
            Dim numVacMinPay As Decimal = 0D
            ' This sum is cleared with the others and added to in the PayLastWeek branch, but it
            ' plays no part in the base-rate step or the DD amount.
            Dim numVacPayRateLTE2023 As Decimal = 0D
            ' This is set only inside the base-rate step and added to numVacAmt right away, so it
            ' holds one change row's contribution at a time.
            Dim numVacPayBaseRate As Decimal = 0D
            ' This limit is chosen per employee from two global limits by MaritalStatusID. It is
            ' used only to cap numVacAmt before that total is reported under code DD.
            Dim numW2LimitForDeferredComp As Decimal = 0D
            ' This holds the current vacation row's VacAuxID. The base-rate test multiplies it by
            ' 40, it is overwritten for each vacation row, and it is never reset.
            Dim numYTDVacHrs As Decimal = 0D
            ' numVacAmt sums the base rates of every change row of one employee. It must start at
            ' zero for each employee because it becomes the DD amount once all vacation rows are
            ' done.
            Dim numVacAmt As Decimal = 0D

            ' These lists are untyped. The first holds EmployeeW2Info objects and the second holds
            ' W2StateInfo objects, and each is passed whole to its save routine.
            Dim lstEmployeeW2Info As ArrayList
            Dim lstW2AuxStateInfo As ArrayList

            ' arrEmpVacInfo holds the employee's vacation rows sorted by ChangeDate.
            ' arrMiscDescriptionInfo holds change rows in the first inner loop and is then reused
            ' for tax rows.
            Dim arrEmpVacInfo() As DataRow
            ' This holds the current employee's description rows. Only the first row is read, and
            ' every later step takes its flags, state code and localities from that row.
            Dim arrNJDescriptionInfo() As DataRow
            ' This holds sick detail rows in the PayLastWeek branch and meal detail rows in the
            ' other branch, so which columns it has depends on the branch that last filled it.
            Dim arrSickInfo() As DataRow
            Dim arrMiscDescriptionInfo() As DataRow

            ' One variable serves every DataTable.Select filter. It holds the employee ID filter
            ' first and then the ledger ID filters inside the loops, each built by concatenating
            ' the ID into the filter text.
            Dim strEmployeeIDFilter As String
            Dim strSortOrder As String
            ' This is used only for LC tax rows, to build the Box 14 label from DateTimeIn.
            Dim strTaxDescription As String

            ' These tables are filled once before the connection opens and are only read
            ' afterwards, so the reader loop works from one fixed snapshot for the whole run.
            Dim tblEmpVacInfo As DataTable
            Dim tblTWHours As DataTable
            Dim tblEmpDescriptionInfo As DataTable
            Dim tblHourInfo As DataTable
            Dim tblSickDetail As DataTable
            Dim tblMealDetail As DataTable

            ' These arrays are parallel and hold the states beyond the two Box 15 slots. Index i
            ' holds a state code, its wage total and its tax total, and AddNewState resizes all
            ' three together.
            Dim arrW2StateInfoAddText() As String
            Dim arrW2StateInfo_Add_WagesData() As Decimal
            Dim arrW2StateInfo_Add_TaxesData() As Decimal

            ' intLoopCounter walks the vacation rows, intChangeCounter walks the change rows of
            ' one vacation row, and intHourCounter walks the tax rows of that same vacation row.
            Dim intLoopCounter As Integer
            Dim intChangeCounter As Integer
            Dim intHourCounter As Integer

            ' datEnd is formatted as text with the time 11:59:59 PM appended and parsed back, so
            ' the upper bound in each year-filtered criteria covers rows dated late on the last
            ' day.
            datEnd = CDate(" " & datEnd & " 11:59:59 PM")

            ' Neither loader takes arguments, and no value from them is used here, so whatever
            ' they prepare must be in place before the table queries and the reader loop.
            GetMiscDescriptionInformationForBox_14()

            GetNJDescriptionInformationForBox_14()

            ' intSTT_OR must be loaded before the reader loop because the OR branch compares each
            ' tax row's TaxID against it.
            intSTT_OR = RetrieveStatewideTransitTaxID()

            'Load the recordset and store it in the data table
            strCriteria = "SupplementaryID=2 AND ChangeDate >= '" & datStart.ToShortDateString() & "' AND ChangeDate <= '" & datEnd & "'"
            ' Each detail table is loaded once and filtered in memory per employee with
            ' DataTable.Select. As a result, the reader loop runs no further queries while the
            ' connection is open.
            tblEmpVacInfo = QueryDatabaseForTable("tblTempHours", strCriteria)

            ' These are the change rows. Each one is tied to a vacation row through
            ' VacationEarnedLedgerDetailID and carries the amount, PayLastWeek, ValueTypeID,
            ' TypeDays, the state in DateTimeIn and the Locality used for routing.
            strCriteria = "SupplementaryID = 3 AND ChangeDate >= '" & datStart.ToShortDateString() & "' AND ChangeDate <= '" & datEnd & "'"
            tblHourInfo = QueryDatabaseForTable("tblTempHours", strCriteria)

            ' These are the tax rows. Each one is tied to a vacation row through
            ' Supp_Hist_LedgerID and is routed by ValueTypeID, TaxTypeID or TaxID into the
            ' withholding boxes, the state and local tax boxes, or Box 14.
            strCriteria = "SupplementaryID = 9 AND ChangeDate >= '" & datStart.ToShortDateString() & "' AND ChangeDate <= '" & datEnd & "'"
            tblTWHours = QueryDatabaseForTable("tblTempHours", strCriteria)

            ' The sick and meal detail tables are not limited to the year. Their rows are reached
            ' only through IDs taken from the year-filtered hour rows.
            strCriteria = "SupplementaryID = 12"
            ' The sick detail rows come from a view rather than tblTempHours. Only their
            ' SickDaysSold flag is read, and only for PayLastWeek change rows outside the
            ' holiday-tips case.
            tblSickDetail = QueryDatabaseForTable("vw_EmployeeSupplementaryTimePayrollByPeriod", strCriteria)

            ' The meal detail rows supply ValueTypeID, PayrollVacCashOut, W2Box and W2Code for
            ' change rows whose PayLastWeek is False.
            strCriteria = "SupplementaryID = 6"
            tblMealDetail = QueryDatabaseForTable("tblTempHours", strCriteria)

            ' The lists are created before the Using blocks so that the Finally inside them can
            ' still save whatever was added before an error.
            lstEmployeeW2Info = New ArrayList
            lstW2AuxStateInfo = New ArrayList

            strEmployeeIDFilter = String.Empty
            ' This sort is applied only to the vacation rows. The other Select calls give no sort
            ' order, so their rows come back in the table's own order.
            strSortOrder = "ChangeDate Asc"

            ' The description rows are filtered only by SupplementaryID, so every employee's rows
            ' are loaded here and narrowed to one employee inside the loop.
            strCriteria = "SupplementaryID = 4"
            ' Only the first description row matched for an employee is used. It supplies the
            ' taxability flags, marital status, state and Box 20 localities.
            tblEmpDescriptionInfo = QueryDatabaseForTable("vw_EmployeeW2Description", strCriteria)

            'Create the command.
            strCriteria = "SELECT * FROM dbo.FSqlSelAllEmpEntireDetail() WHERE ChangeDate >= '" & datStart.ToShortDateString() & "' AND ChangeDate <= '" & datEnd & "' ORDER BY Locality, ChangeDate ASC"

            ' The query orders by Locality and then ChangeDate, which sets the order statements
            ' are added to the list and saved. Using disposes the connection and command even when
            ' reading fails.
            Using cnnDatabase As New SqlCeConnection(g_strConnectionString)
                ' The command runs the full detail query built just above. Its ChangeDate bounds
                ' come from datStart and from the extended datEnd.
                Using cmdDetailList As New SqlCeCommand(strCriteria, cnnDatabase)
                    'Open the connection.
                    cnnDatabase.Open()

                    'Process the complete data reader.
                    Try
                        ' The reader is disposed when the loop ends or throws. Only this reader
                        ' uses the connection, because all other data was loaded beforehand.
                        Using rEmpDetail As SqlCeDataReader = cmdDetailList.ExecuteReader()
                            ' Each Read moves to the next detail row in Locality, then ChangeDate
                            ' order. The loop ends when the rows run out or when an exception
                            ' reaches the inner Catch.
                            While rEmpDetail.Read

                                ' One statement object is built for every reader row. The row
                                ' supplies only Hist_EmployeeID. All amounts come from the tables
                                ' loaded before the loop, filtered in memory by that ID.
                                Dim objW2Info As New EmployeeW2Info

                                ' Only the Hist_EmployeeID column of the reader row is used. Its
                                ' text is placed directly into the filter expression.
                                strEmployeeIDFilter = "Hist_EmployeeID = " & rEmpDetail("Hist_EmployeeID").ToString()

                                ' This selects the employee's description rows. Because no sort is
                                ' given, row 0 is whichever matching row the table returns first,
                                ' and every flag read later comes from it.
                                arrNJDescriptionInfo = tblEmpDescriptionInfo.Select(strEmployeeIDFilter)

                                ' Employees with no description row, or whose first description
                                ' row has StateID 3, get no statement and no state rows. The
                                ' resets below are also skipped for them.
                                If arrNJDescriptionInfo.Length > 0 AndAlso arrNJDescriptionInfo(0)("StateID") <> 3 Then

                                    'reset for next employee
                                    numTotalVacPay = 0D
                                    ' These are cleared here as well as for each change row, so no
                                    ' value from the previous employee carries into this one.
                                    numVacMinPay = 0D
                                    numVacPayRateLTE2023 = 0D
                                    ' numYTDVacHrs and numVacPayBaseRate are not reset here
                                    ' because each is assigned before it is read.
                                    numVacAmt = 0D

                                    ' ReDim to a bound of zero leaves one slot holding Nothing.
                                    ' The check before the auxiliary state loop reads a Nothing
                                    ' first slot as meaning no extra state was added, so
                                    ' AddNewState has to fill slot 0 first.
                                    ReDim arrW2StateInfoAddText(0)
                                    ' The wage and tax arrays must match the text array in length.
                                    ' AddNewState relies on the shared index when it adds to
                                    ' either side.
                                    ReDim arrW2StateInfo_Add_WagesData(0)
                                    ReDim arrW2StateInfo_Add_TaxesData(0)
                                    ' This is cleared for each employee so that one employee's
                                    ' TypeDays 5 row does not mark the next statement for the Box
                                    ' 14b text.
                                    bolUseMinimumLastWeek = False

                                    ' The statement's employee ID is read from the reader row
                                    ' again and cast to Long. The description row is not its
                                    ' source.
                                    objW2Info.lnEmployeeID = CType(rEmpDetail("Hist_EmployeeID"), Long)

                                    ' The Box 13 checkboxes come straight from the first
                                    ' description row. A DBNull in any of these three columns
                                    ' makes CType throw, which ends the run through the inner
                                    ' Catch.
                                    objW2Info.Box13_1 = CType(arrNJDescriptionInfo(0)("Statutory"), Boolean)
                                    objW2Info.Box13_2 = CType(arrNJDescriptionInfo(0)("Retirement_plan"), Boolean)
                                    objW2Info.Box13_3 = CType(arrNJDescriptionInfo(0)("Third_party_sick_pay"), Boolean)

                                    ' Only non-null names are copied. A null Box 20 name leaves
                                    ' the field as the new object had it.
                                    If Not IsDBNull(arrNJDescriptionInfo(0)("Box_20_Line_1_Locality_Name")) Then
                                        objW2Info.Box20_1_Locality = arrNJDescriptionInfo(0)("Box_20_Line_1_Locality_Name").ToString()
                                    End If

                                    If Not IsDBNull(arrNJDescriptionInfo(0)("Box_20_Line_2_Locality_Name")) Then
                                        objW2Info.Box20_2_Locality = arrNJDescriptionInfo(0)("Box_20_Line_2_Locality_Name").ToString()
                                    End If

                                    ' MaritalStatusID 1 selects the married limit, and any other
                                    ' value selects the single limit. IIf evaluates both globals
                                    ' before choosing, and the Object result is converted to
                                    ' Decimal.
                                    numW2LimitForDeferredComp = IIf(arrNJDescriptionInfo(0)("MaritalStatusID") = 1, g_dblLimitMarriedEmployeeForW_2, g_dblLimitSingleEmployeeForW_2)

                                    ' This is the same filter text used for the description rows,
                                    ' applied here to the vacation rows with the ChangeDate sort.
                                    strEmployeeIDFilter = "Hist_EmployeeID = " & rEmpDetail("Hist_EmployeeID").ToString()

                                    ' Rows are sorted by ChangeDate so they are visited oldest
                                    ' first. New codes reach AddNewCodeForBox12 and
                                    ' AddNewCodeForBox14 in that order.
                                    arrEmpVacInfo = tblEmpVacInfo.Select(strEmployeeIDFilter, strSortOrder)

                                    ' GetUpperBound(0) is -1 for an empty Select result. An
                                    ' employee with no vacation rows still gets a statement, with
                                    ' nothing added to its boxes.
                                    For intLoopCounter = 0 To arrEmpVacInfo.GetUpperBound(0)

                                        ' numYTDVacHrs comes from VacAuxID of the current vacation
                                        ' row. It is compared at the base-rate step for each of
                                        ' that row's change rows.
                                        numYTDVacHrs = CDec(arrEmpVacInfo(intLoopCounter)("VacAuxID"))

                                        ' Change rows are linked to this vacation row through
                                        ' VacationEarnedLedgerDetailID, not through the employee
                                        ' ID.
                                        strEmployeeIDFilter = "VacationEarnedLedgerDetailID = " & arrEmpVacInfo(intLoopCounter)("VacationEarnedLedgerDetailID")

                                        ' This selects the change rows of the current vacation
                                        ' row. An empty result skips straight to that vacation
                                        ' row's tax rows.
                                        arrMiscDescriptionInfo = tblHourInfo.Select(strEmployeeIDFilter)

                                        ' For each change row, the per-row sums are reset, the
                                        ' amount is routed by PayLastWeek and then by the detail
                                        ' tables, and the base-rate step runs once at the end.
                                        For intChangeCounter = 0 To arrMiscDescriptionInfo.GetUpperBound(0)

                                            ' These are cleared for each change row, so
                                            ' numTotalVacPay holds only the current row's VacAmt
                                            ' when the base-rate step at the end of this loop
                                            ' runs. numVacAmt is not cleared here and keeps
                                            ' growing across all of the employee's rows.
                                            numVacPayBaseRate = 0D
                                            ' numVacMinPay is reset here, so the base-rate test
                                            ' compares numYTDVacHrs only against the current row's
                                            ' minimum, never against a running total.
                                            numVacMinPay = 0D
                                            numVacPayRateLTE2023 = 0D
                                            numTotalVacPay = 0D

                                            ' PayLastWeek decides which detail table explains the
                                            ' row. True uses the sick detail matched by
                                            ' VacationEarnedLedgerDetailID; False uses the meal
                                            ' detail matched by ChangeHistoryID.
                                            If arrMiscDescriptionInfo(intChangeCounter)("PayLastWeek") Then

                                                ' Or evaluates both columns. A row with both values
                                                ' at zero adds nothing to the vacation sums, but its
                                                ' HourAmt is still routed to the boxes further down.
                                                If arrMiscDescriptionInfo(intChangeCounter)("VacHrs") <> 0 Or arrMiscDescriptionInfo(intChangeCounter)("VacPayHrs") <> 0 Then

                                                    ' A zero VacPayHrs takes the minutes conversion
                                                    ' instead, which keeps the divisions in the Else
                                                    ' branch from dividing by zero.
                                                    If arrMiscDescriptionInfo(intChangeCounter)("VacPayHrs") = 0 Then
                                                        ' Both sums receive the same converted value,
                                                        ' computed from VacHrs alone because VacPayHrs is
                                                        ' zero here.
                                                        numVacMinPay += ConvertMinutesToRateHours(CDec(arrMiscDescriptionInfo(intChangeCounter)("VacHrs")))
                                                        numVacPayRateLTE2023 += ConvertMinutesToRateHours(CDec(arrMiscDescriptionInfo(intChangeCounter)("VacHrs")))
                                                    Else
                                                        ' FormatNumber returns a String rounded to the
                                                        ' regional default digit count. The addition
                                                        ' converts it back to Decimal, so the result depends
                                                        ' on the current culture's number format.
                                                        numVacMinPay += FormatNumber(arrMiscDescriptionInfo(intChangeCounter)("VacHrs") / arrMiscDescriptionInfo(intChangeCounter)("VacPayHrs"), -1)
                                                        ' Example with a two-digit regional default: VacHrs
                                                        ' 8 and VacPayHrs 10 add 0.80 to numVacMinPay, and
                                                        ' VacAmt 300 over 10 × 1.5 = 15 adds 20 to
                                                        ' numVacPayRateLTE2023.
                                                        numVacPayRateLTE2023 += FormatNumber(arrMiscDescriptionInfo(intChangeCounter)("VacAmt") / (arrMiscDescriptionInfo(intChangeCounter)("VacPayHrs") * 1.5), -1)
                                                    End If

                                                    ' Only rows with a nonzero VacHrs or VacPayHrs add
                                                    ' to numTotalVacPay. A zero total skips the
                                                    ' base-rate step.
                                                    numTotalVacPay = CDec(numTotalVacPay + arrMiscDescriptionInfo(intChangeCounter)("VacAmt"))

                                                End If

                                                ' The change row was selected by this same ID, so
                                                ' every change row of one vacation row selects the
                                                ' same sick detail rows.
                                                strEmployeeIDFilter = "VacationEarnedLedgerDetailID = " & arrMiscDescriptionInfo(intChangeCounter)("VacationEarnedLedgerDetailID")

                                                ' The sick rows are selected even for ValueTypeID 7
                                                ' and 10 rows, which never read them.
                                                arrSickInfo = tblSickDetail.Select(strEmployeeIDFilter)

                                                ' ValueTypeID 7 goes only to Box 8, and 10 goes only
                                                ' to Box 10. Those amounts are not added to any wage
                                                ' box.
                                                Select Case arrMiscDescriptionInfo(intChangeCounter)("ValueTypeID")
                                                    ' Box 8 and Box 10 take the amount whatever the
                                                    ' taxability flags are. The base-rate step at the
                                                    ' end of the loop still runs for these rows.
                                                    Case 7
                                                        ' HourAmt is read as Object and added to the box by
                                                        ' late binding. CDec turns the sum back into Decimal
                                                        ' before it is stored.
                                                        objW2Info.Box8 = CDec(objW2Info.Box8 + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                    Case 10
                                                        objW2Info.Box10 = CDec(objW2Info.Box10 + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                    Case Else

                                                        ' Both sides of And are evaluated. For later years,
                                                        ' a TypeDays of 5 marks the statement for the
                                                        ' minimum-last-week text in Box 14b and also records
                                                        ' the amount under code PL in Box 12.
                                                        If g_Year > 2025 And arrMiscDescriptionInfo(intChangeCounter)("TypeDays") = 5 Then
                                                            ' Once set, the flag stays True for the rest of the
                                                            ' employee's rows. It is cleared only when the next
                                                            ' qualifying employee starts.
                                                            bolUseMinimumLastWeek = True

                                                            ' Select Case on a constant finds the first Box 12
                                                            ' slot already holding PL and adds to it. When no
                                                            ' slot holds PL, AddNewCodeForBox12 takes the
                                                            ' amount.
                                                            Select Case "PL"
                                                                ' Comparing the label with a slot whose code is
                                                                ' Nothing gives False, because VB compares Nothing
                                                                ' as an empty string. Unused slots therefore never
                                                                ' match, and only a slot already labelled PL can.
                                                                Case objW2Info.Box12_Code_A
                                                                    objW2Info.Box12_A = CDec(objW2Info.Box12_A + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                Case objW2Info.Box12_Code_B
                                                                    objW2Info.Box12_B = CDec(objW2Info.Box12_B + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                Case objW2Info.Box12_Code_C
                                                                    objW2Info.Box12_C = CDec(objW2Info.Box12_C + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                Case objW2Info.Box12_Code_D
                                                                    objW2Info.Box12_D = CDec(objW2Info.Box12_D + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                Case Else
                                                                    ' After this call places PL, later PL rows for the
                                                                    ' same employee match one of the Case branches above
                                                                    ' and add to that slot.
                                                                    AddNewCodeForBox12(objW2Info, "PL", CType(arrMiscDescriptionInfo(intChangeCounter)("HourAmt"), Decimal))
                                                            End Select
                                                        End If

                                                        ' TypeDays 5 and 6 are reported in Box 7. The same
                                                        ' rows are kept out of Box 3 in each branch below,
                                                        ' even when SSTaxable is set.
                                                        If arrMiscDescriptionInfo(intChangeCounter)("TypeDays") = 5 Or arrMiscDescriptionInfo(intChangeCounter)("TypeDays") = 6 Then
                                                            ' This runs before the holiday-tips test, so Box 7
                                                            ' takes TypeDays 5 and 6 amounts whether or not any
                                                            ' taxable flag is set.
                                                            objW2Info.Box7 = CDec(objW2Info.Box7 + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                        End If

                                                        ' The DBNull test comes first because AndAlso stops
                                                        ' there. A null ReceiveHolidayTips would otherwise
                                                        ' be converted to Boolean and throw.
                                                        If Not IsDBNull(arrNJDescriptionInfo(0)("ReceiveHolidayTips")) AndAlso arrNJDescriptionInfo(0)("ReceiveHolidayTips") Then

                                                            ' In the holiday-tips case each flag alone decides,
                                                            ' and the sick detail rows selected above are not
                                                            ' read.
                                                            If arrNJDescriptionInfo(0)("FedTaxable") Then
                                                                ' Box 1 takes the amount in full. No wage base or
                                                                ' limit is applied to any wage box in this method.
                                                                objW2Info.Box1 = CDec(objW2Info.Box1 + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                            End If

                                                            If arrNJDescriptionInfo(0)("SSTaxable") And arrMiscDescriptionInfo(intChangeCounter)("TypeDays") <> 5 And arrMiscDescriptionInfo(intChangeCounter)("TypeDays") <> 6 Then
                                                                objW2Info.Box3 = CDec(objW2Info.Box3 + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                            End If

                                                            ' Box 5 follows MedTaxable alone. Unlike Box 3, it
                                                            ' has no TypeDays exclusion, so TypeDays 5 and 6
                                                            ' amounts also reach Box 5.
                                                            If arrNJDescriptionInfo(0)("MedTaxable") Then
                                                                objW2Info.Box5 = CDec(objW2Info.Box5 + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                            End If

                                                            If arrNJDescriptionInfo(0)("StateTaxable") Then
                                                                Select Case arrMiscDescriptionInfo(intChangeCounter)("DateTimeIn")
                                                                    Case objW2Info.Box15_1_State
                                                                        objW2Info.Box16_1_Amount = CDec(objW2Info.Box16_1_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                    Case objW2Info.Box15_2_State
                                                                        objW2Info.Box16_2_Amount = CDec(objW2Info.Box16_2_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                    Case Else
                                                                        ' The Object columns are converted implicitly to
                                                                        ' AddNewState's String and Decimal parameters. True
                                                                        ' sends an overflow amount to the wages array.
                                                                        AddNewState(objW2Info, arrW2StateInfoAddText, arrW2StateInfo_Add_WagesData, _
                                                                                    arrW2StateInfo_Add_TaxesData, arrMiscDescriptionInfo(intChangeCounter)("DateTimeIn"), arrMiscDescriptionInfo(intChangeCounter)("HourAmt"), True)
                                                                End Select
                                                            End If

                                                            ' Only Box 14 slot 1 is checked for NJ SDI here.
                                                            ' When slot 1 holds another code, the amount goes to
                                                            ' AddNewCodeForBox14.
                                                            If arrNJDescriptionInfo(0)("SDITaxable") And arrMiscDescriptionInfo(intChangeCounter)("DateTimeIn") = "NJ" Then
                                                                If Not IsNothing(objW2Info.Box14_Code_1) AndAlso objW2Info.Box14_Code_1 = "NJ SDI" Then
                                                                    objW2Info.Box14_1 = CDec(objW2Info.Box14_1 + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                Else
                                                                    AddNewCodeForBox14(objW2Info, "NJ SDI", CType(arrMiscDescriptionInfo(intChangeCounter)("HourAmt"), Decimal), "")
                                                                End If
                                                            End If

                                                            If arrNJDescriptionInfo(0)("LocalTaxable") Then
                                                                ' The locality is upper-cased, but the Box 20 names
                                                                ' keep the case they were read with, so a match
                                                                ' needs those names stored in upper case. A locality
                                                                ' matching neither line is not added anywhere.
                                                                Select Case arrMiscDescriptionInfo(intChangeCounter)("Locality").ToString().ToUpper()
                                                                    Case objW2Info.Box20_1_Locality
                                                                        ' Box 18 holds local wages on the line whose Box 20
                                                                        ' name matched. The Box 20 names themselves are
                                                                        ' never changed in this method.
                                                                        objW2Info.Box18_1_Amount = CDec(objW2Info.Box18_1_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                    Case objW2Info.Box20_2_Locality
                                                                        objW2Info.Box18_2_Amount = CDec(objW2Info.Box18_2_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                End Select
                                                            End If

                                                            ' The city test repeats the local test's locality
                                                            ' match with a different flag. Each flag that is
                                                            ' True adds the amount once to the matching Box 18
                                                            ' line.
                                                            If arrNJDescriptionInfo(0)("CityTaxable") Then
                                                                Select Case arrMiscDescriptionInfo(intChangeCounter)("Locality").ToString().ToUpper()
                                                                    Case objW2Info.Box20_1_Locality
                                                                        objW2Info.Box18_1_Amount = CDec(objW2Info.Box18_1_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                    Case objW2Info.Box20_2_Locality
                                                                        objW2Info.Box18_2_Amount = CDec(objW2Info.Box18_2_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                End Select
                                                            End If

                                                        Else

                                                            ' Outside the holiday-tips case, a row counts toward
                                                            ' the wage boxes only when its sick detail has
                                                            ' SickDaysSold set. A sick detail row is expected to
                                                            ' exist for every change row that reaches this
                                                            ' point.
                                                            If arrNJDescriptionInfo(0)("FedTaxable") AndAlso arrSickInfo(0)("SickDaysSold") Then
                                                                ' Because AndAlso checks the flag first, the sick
                                                                ' row is read only when the flag is True. An
                                                                ' employee whose flags here are all False never
                                                                ' reads arrSickInfo.
                                                                objW2Info.Box1 = CDec(objW2Info.Box1 + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                            End If

                                                            If (arrNJDescriptionInfo(0)("SSTaxable") AndAlso arrSickInfo(0)("SickDaysSold")) And arrMiscDescriptionInfo(intChangeCounter)("TypeDays") <> 5 And arrMiscDescriptionInfo(intChangeCounter)("TypeDays") <> 6 Then
                                                                objW2Info.Box3 = CDec(objW2Info.Box3 + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                            End If

                                                            ' Box 5 here has the same SickDaysSold gate as Box 1
                                                            ' and no TypeDays exclusion.
                                                            If arrNJDescriptionInfo(0)("MedTaxable") AndAlso arrSickInfo(0)("SickDaysSold") Then
                                                                objW2Info.Box5 = CDec(objW2Info.Box5 + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                            End If

                                                            ' This uses the same state routing as the
                                                            ' holiday-tips case, with an extra gate on
                                                            ' SickDaysSold of the first sick detail row.
                                                            If arrNJDescriptionInfo(0)("StateTaxable") AndAlso arrSickInfo(0)("SickDaysSold") Then
                                                                Select Case arrMiscDescriptionInfo(intChangeCounter)("DateTimeIn")
                                                                    Case objW2Info.Box15_1_State
                                                                        objW2Info.Box16_1_Amount = CDec(objW2Info.Box16_1_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                    Case objW2Info.Box15_2_State
                                                                        objW2Info.Box16_2_Amount = CDec(objW2Info.Box16_2_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                    Case Else
                                                                        AddNewState(objW2Info, arrW2StateInfoAddText, arrW2StateInfo_Add_WagesData, _
                                                                                    arrW2StateInfo_Add_TaxesData, arrMiscDescriptionInfo(intChangeCounter)("DateTimeIn"), arrMiscDescriptionInfo(intChangeCounter)("HourAmt"), True)
                                                                End Select
                                                            End If

                                                            ' The parentheses keep the AndAlso short circuit for
                                                            ' the sick flag. The outer And always evaluates the
                                                            ' DateTimeIn test.
                                                            If (arrNJDescriptionInfo(0)("SDITaxable") AndAlso arrSickInfo(0)("SickDaysSold")) And arrMiscDescriptionInfo(intChangeCounter)("DateTimeIn") = "NJ" Then
                                                                If Not IsNothing(objW2Info.Box14_Code_1) AndAlso objW2Info.Box14_Code_1 = "NJ SDI" Then
                                                                    objW2Info.Box14_1 = CDec(objW2Info.Box14_1 + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                Else
                                                                    AddNewCodeForBox14(objW2Info, "NJ SDI", CType(arrMiscDescriptionInfo(intChangeCounter)("HourAmt"), Decimal), "")
                                                                End If
                                                            End If

                                                            ' Among these steps, only the local-wage step also
                                                            ' requires the employee's StateCode to differ from
                                                            ' NJ.
                                                            If arrNJDescriptionInfo(0)("LocalTaxable") AndAlso arrSickInfo(0)("SickDaysSold") AndAlso arrNJDescriptionInfo(0)("StateCode") <> "NJ" Then
                                                                Select Case arrMiscDescriptionInfo(intChangeCounter)("Locality").ToString().ToUpper()
                                                                    Case objW2Info.Box20_1_Locality
                                                                        objW2Info.Box18_1_Amount = CDec(objW2Info.Box18_1_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                    Case objW2Info.Box20_2_Locality
                                                                        objW2Info.Box18_2_Amount = CDec(objW2Info.Box18_2_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                End Select
                                                            End If

                                                            ' The city step has no StateCode test, unlike the
                                                            ' local step above it, so an NJ employee can still
                                                            ' get city amounts in Box 18 here.
                                                            If arrNJDescriptionInfo(0)("CityTaxable") AndAlso arrSickInfo(0)("SickDaysSold") Then
                                                                Select Case arrMiscDescriptionInfo(intChangeCounter)("Locality").ToString().ToUpper()
                                                                    Case objW2Info.Box20_1_Locality
                                                                        objW2Info.Box18_1_Amount = CDec(objW2Info.Box18_1_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                    Case objW2Info.Box20_2_Locality
                                                                        objW2Info.Box18_2_Amount = CDec(objW2Info.Box18_2_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                End Select
                                                            End If

                                                        End If
                                                End Select

                                            Else

                                                ' Meal detail rows are matched through this change
                                                ' row's ChangeHistoryID and are held in arrSickInfo.
                                                strEmployeeIDFilter = "VacationLedgerID = " & arrMiscDescriptionInfo(intChangeCounter)("ChangeHistoryID")

                                                ' The meal rows replace whatever sick rows
                                                ' arrSickInfo held from earlier change rows.
                                                arrSickInfo = tblMealDetail.Select(strEmployeeIDFilter)

                                                ' For CateringManager employees, each taxable flag
                                                ' alone decides whether the amount is added. The
                                                ' meal detail row is not consulted.
                                                If Not IsDBNull(arrNJDescriptionInfo(0)("CateringManager")) AndAlso arrNJDescriptionInfo(0)("CateringManager") Then

                                                    ' For CateringManager employees the W2Box step in
                                                    ' the other branch never runs, so their rows add
                                                    ' nothing to Box 12 or Box 14 from meal detail
                                                    ' codes.
                                                    If arrNJDescriptionInfo(0)("FedTaxable") Then
                                                        objW2Info.Box1 = CDec(objW2Info.Box1 + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                    End If

                                                    ' Box 3 here has no TypeDays 5 or 6 exclusion,
                                                    ' unlike both PayLastWeek branches.
                                                    If arrNJDescriptionInfo(0)("SSTaxable") Then
                                                        objW2Info.Box3 = CDec(objW2Info.Box3 + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                    End If

                                                    If arrNJDescriptionInfo(0)("MedTaxable") Then
                                                        objW2Info.Box5 = CDec(objW2Info.Box5 + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                    End If

                                                    ' AddNewState and the Box 15 matches are shared by
                                                    ' every branch, so a state first seen in any branch
                                                    ' takes the next free line for the whole statement.
                                                    If arrNJDescriptionInfo(0)("StateTaxable") Then
                                                        Select Case arrMiscDescriptionInfo(intChangeCounter)("DateTimeIn")
                                                            Case objW2Info.Box15_1_State
                                                                objW2Info.Box16_1_Amount = CDec(objW2Info.Box16_1_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                            Case objW2Info.Box15_2_State
                                                                objW2Info.Box16_2_Amount = CDec(objW2Info.Box16_2_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                            Case Else
                                                                AddNewState(objW2Info, arrW2StateInfoAddText, arrW2StateInfo_Add_WagesData, _
                                                                            arrW2StateInfo_Add_TaxesData, arrMiscDescriptionInfo(intChangeCounter)("DateTimeIn"), arrMiscDescriptionInfo(intChangeCounter)("HourAmt"), True)
                                                        End Select
                                                    End If

                                                    ' The SDI check here tests Box 14 slot 1 only, like
                                                    ' the PayLastWeek branches.
                                                    If arrNJDescriptionInfo(0)("SDITaxable") And arrMiscDescriptionInfo(intChangeCounter)("DateTimeIn") = "NJ" Then
                                                        If Not IsNothing(objW2Info.Box14_Code_1) AndAlso objW2Info.Box14_Code_1 = "NJ SDI" Then
                                                            objW2Info.Box14_1 = CDec(objW2Info.Box14_1 + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                        Else
                                                            AddNewCodeForBox14(objW2Info, "NJ SDI", CType(arrMiscDescriptionInfo(intChangeCounter)("HourAmt"), Decimal), "")
                                                        End If
                                                    End If

                                                    If arrNJDescriptionInfo(0)("LocalTaxable") Then
                                                        Select Case arrMiscDescriptionInfo(intChangeCounter)("Locality").ToString().ToUpper()
                                                            Case objW2Info.Box20_1_Locality
                                                                objW2Info.Box18_1_Amount = CDec(objW2Info.Box18_1_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                            Case objW2Info.Box20_2_Locality
                                                                objW2Info.Box18_2_Amount = CDec(objW2Info.Box18_2_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                        End Select
                                                    End If

                                                    If arrNJDescriptionInfo(0)("CityTaxable") Then
                                                        Select Case arrMiscDescriptionInfo(intChangeCounter)("Locality").ToString().ToUpper()
                                                            Case objW2Info.Box20_1_Locality
                                                                objW2Info.Box18_1_Amount = CDec(objW2Info.Box18_1_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                            Case objW2Info.Box20_2_Locality
                                                                objW2Info.Box18_2_Amount = CDec(objW2Info.Box18_2_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                        End Select
                                                    End If

                                                Else

                                                    ' For ValueTypeID 2, the amounts count as wages only
                                                    ' when PayrollVacCashOut is False. For any other
                                                    ' value type they count only when it is True.
                                                    If arrSickInfo(0)("ValueTypeID") = 2 Then

                                                        ' The meal row's ValueTypeID is read without a
                                                        ' guard, so this branch needs at least one meal
                                                        ' detail row for each change row. An empty Select
                                                        ' result throws, and the inner Catch ends the run.
                                                        If arrNJDescriptionInfo(0)("FedTaxable") AndAlso Not arrSickInfo(0)("PayrollVacCashOut") Then
                                                            objW2Info.Box1 = CDec(objW2Info.Box1 + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                        End If

                                                        If arrNJDescriptionInfo(0)("SSTaxable") AndAlso Not arrSickInfo(0)("PayrollVacCashOut") Then
                                                            objW2Info.Box3 = CDec(objW2Info.Box3 + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                        End If

                                                        If arrNJDescriptionInfo(0)("MedTaxable") AndAlso Not arrSickInfo(0)("PayrollVacCashOut") Then
                                                            objW2Info.Box5 = CDec(objW2Info.Box5 + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                        End If

                                                        ' Example: a type 2 row of 500 with
                                                        ' PayrollVacCashOut True adds nothing to the wage
                                                        ' boxes, but the W2Box step after this block can
                                                        ' still report it in Box 12 or 14.
                                                        If arrNJDescriptionInfo(0)("StateTaxable") AndAlso Not arrSickInfo(0)("PayrollVacCashOut") Then
                                                            Select Case arrMiscDescriptionInfo(intChangeCounter)("DateTimeIn")
                                                                Case objW2Info.Box15_1_State
                                                                    objW2Info.Box16_1_Amount = CDec(objW2Info.Box16_1_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                Case objW2Info.Box15_2_State
                                                                    objW2Info.Box16_2_Amount = CDec(objW2Info.Box16_2_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                Case Else
                                                                    AddNewState(objW2Info, arrW2StateInfoAddText, arrW2StateInfo_Add_WagesData, _
                                                                                arrW2StateInfo_Add_TaxesData, arrMiscDescriptionInfo(intChangeCounter)("DateTimeIn"), arrMiscDescriptionInfo(intChangeCounter)("HourAmt"), True)
                                                            End Select
                                                        End If

                                                        ' The outer And always evaluates the NJ test, while
                                                        ' the inner AndAlso reads PayrollVacCashOut only
                                                        ' when SDITaxable is True.
                                                        If (arrNJDescriptionInfo(0)("SDITaxable") AndAlso Not arrSickInfo(0)("PayrollVacCashOut")) And arrMiscDescriptionInfo(intChangeCounter)("DateTimeIn") = "NJ" Then
                                                            If Not IsNothing(objW2Info.Box14_Code_1) AndAlso objW2Info.Box14_Code_1 = "NJ SDI" Then
                                                                objW2Info.Box14_1 = CDec(objW2Info.Box14_1 + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                            Else
                                                                AddNewCodeForBox14(objW2Info, "NJ SDI", CType(arrMiscDescriptionInfo(intChangeCounter)("HourAmt"), Decimal), "")
                                                            End If
                                                        End If

                                                        ' The local step here has no StateCode test, unlike
                                                        ' the local step in the sick-detail branch.
                                                        If arrNJDescriptionInfo(0)("LocalTaxable") AndAlso Not arrSickInfo(0)("PayrollVacCashOut") Then
                                                            Select Case arrMiscDescriptionInfo(intChangeCounter)("Locality").ToString().ToUpper()
                                                                Case objW2Info.Box20_1_Locality
                                                                    objW2Info.Box18_1_Amount = CDec(objW2Info.Box18_1_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                Case objW2Info.Box20_2_Locality
                                                                    objW2Info.Box18_2_Amount = CDec(objW2Info.Box18_2_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                            End Select
                                                        End If

                                                        If arrNJDescriptionInfo(0)("CityTaxable") AndAlso Not arrSickInfo(0)("PayrollVacCashOut") Then
                                                            Select Case arrMiscDescriptionInfo(intChangeCounter)("Locality").ToString().ToUpper()
                                                                Case objW2Info.Box20_1_Locality
                                                                    objW2Info.Box18_1_Amount = CDec(objW2Info.Box18_1_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                Case objW2Info.Box20_2_Locality
                                                                    objW2Info.Box18_2_Amount = CDec(objW2Info.Box18_2_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                            End Select
                                                        End If

                                                    Else

                                                        ' Example: a type 3 meal row of 200 with
                                                        ' PayrollVacCashOut True and FedTaxable set adds 200
                                                        ' to Box 1. The same row with PayrollVacCashOut
                                                        ' False adds nothing here.
                                                        If arrNJDescriptionInfo(0)("FedTaxable") AndAlso arrSickInfo(0)("PayrollVacCashOut") Then
                                                            objW2Info.Box1 = CDec(objW2Info.Box1 + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                        End If

                                                        If arrNJDescriptionInfo(0)("SSTaxable") AndAlso arrSickInfo(0)("PayrollVacCashOut") Then
                                                            objW2Info.Box3 = CDec(objW2Info.Box3 + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                        End If

                                                        If arrNJDescriptionInfo(0)("MedTaxable") AndAlso arrSickInfo(0)("PayrollVacCashOut") Then
                                                            objW2Info.Box5 = CDec(objW2Info.Box5 + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                        End If

                                                        ' Apart from the reversed PayrollVacCashOut gate,
                                                        ' the state routing matches the type 2 block above,
                                                        ' including the overflow into AddNewState.
                                                        If arrNJDescriptionInfo(0)("StateTaxable") AndAlso arrSickInfo(0)("PayrollVacCashOut") Then
                                                            Select Case arrMiscDescriptionInfo(intChangeCounter)("DateTimeIn")
                                                                Case objW2Info.Box15_1_State
                                                                    objW2Info.Box16_1_Amount = CDec(objW2Info.Box16_1_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                Case objW2Info.Box15_2_State
                                                                    objW2Info.Box16_2_Amount = CDec(objW2Info.Box16_2_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                Case Else
                                                                    AddNewState(objW2Info, arrW2StateInfoAddText, arrW2StateInfo_Add_WagesData, _
                                                                                arrW2StateInfo_Add_TaxesData, arrMiscDescriptionInfo(intChangeCounter)("DateTimeIn"), arrMiscDescriptionInfo(intChangeCounter)("HourAmt"), True)
                                                            End Select
                                                        End If

                                                        If (arrNJDescriptionInfo(0)("SDITaxable") AndAlso arrSickInfo(0)("PayrollVacCashOut")) And arrMiscDescriptionInfo(intChangeCounter)("DateTimeIn") = "NJ" Then
                                                            If Not IsNothing(objW2Info.Box14_Code_1) AndAlso objW2Info.Box14_Code_1 = "NJ SDI" Then
                                                                objW2Info.Box14_1 = CDec(objW2Info.Box14_1 + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                            Else
                                                                AddNewCodeForBox14(objW2Info, "NJ SDI", CType(arrMiscDescriptionInfo(intChangeCounter)("HourAmt"), Decimal), "")
                                                            End If
                                                        End If

                                                        If arrNJDescriptionInfo(0)("LocalTaxable") AndAlso arrSickInfo(0)("PayrollVacCashOut") Then
                                                            Select Case arrMiscDescriptionInfo(intChangeCounter)("Locality").ToString().ToUpper()
                                                                Case objW2Info.Box20_1_Locality
                                                                    objW2Info.Box18_1_Amount = CDec(objW2Info.Box18_1_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                Case objW2Info.Box20_2_Locality
                                                                    objW2Info.Box18_2_Amount = CDec(objW2Info.Box18_2_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                            End Select
                                                        End If

                                                        ' Each Box 18 line can receive one amount from the
                                                        ' local step and another from the city step for the
                                                        ' same row when both flags are True.
                                                        If arrNJDescriptionInfo(0)("CityTaxable") AndAlso arrSickInfo(0)("PayrollVacCashOut") Then
                                                            Select Case arrMiscDescriptionInfo(intChangeCounter)("Locality").ToString().ToUpper()
                                                                Case objW2Info.Box20_1_Locality
                                                                    objW2Info.Box18_1_Amount = CDec(objW2Info.Box18_1_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                                Case objW2Info.Box20_2_Locality
                                                                    objW2Info.Box18_2_Amount = CDec(objW2Info.Box18_2_Amount + arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))
                                                            End Select
                                                        End If

                                                    End If

                                                    ' A W2Box of 12 or 14 also reports the amount under
                                                    ' W2Code in that box. Math.Abs stores the amount as
                                                    ' positive, so a row of -50 adds 50.
                                                    If Not IsDBNull(arrSickInfo(0)("W2Box")) Then
                                                        ' W2Box is compared with text. A value other than 12
                                                        ' or 14 reports nothing in a code box, although the
                                                        ' wage steps above have already run.
                                                        If arrSickInfo(0)("W2Box") = "12" Then
                                                            ' W2Code is upper-cased before matching, and
                                                            ' AddNewCodeForBox12 upper-cases it again when
                                                            ' storing, so codes that differ only in case share
                                                            ' one slot.
                                                            Select Case arrSickInfo(0)("W2Code").ToString().ToUpper()
                                                                Case objW2Info.Box12_Code_A
                                                                    objW2Info.Box12_A = CDec(objW2Info.Box12_A + Math.Abs(arrMiscDescriptionInfo(intChangeCounter)("HourAmt")))
                                                                Case objW2Info.Box12_Code_B
                                                                    objW2Info.Box12_B = CDec(objW2Info.Box12_B + Math.Abs(arrMiscDescriptionInfo(intChangeCounter)("HourAmt")))
                                                                Case objW2Info.Box12_Code_C
                                                                    objW2Info.Box12_C = CDec(objW2Info.Box12_C + Math.Abs(arrMiscDescriptionInfo(intChangeCounter)("HourAmt")))
                                                                Case objW2Info.Box12_Code_D
                                                                    objW2Info.Box12_D = CDec(objW2Info.Box12_D + Math.Abs(arrMiscDescriptionInfo(intChangeCounter)("HourAmt")))
                                                                Case Else
                                                                    ' Example: a row of -75 with W2Code dd and no DD
                                                                    ' slot yet stores DD with 75 in the first free Box
                                                                    ' 12 slot.
                                                                    AddNewCodeForBox12(objW2Info, arrSickInfo(0)("W2Code").ToString().ToUpper(), CDec(Math.Abs(arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))))
                                                            End Select
                                                        ElseIf arrSickInfo(0)("W2Box") = "14" Then
                                                            ' Box 14 codes use the same matching as Box 12,
                                                            ' against slots 1 to 4.
                                                            Select Case arrSickInfo(0)("W2Code").ToString().ToUpper()
                                                                Case objW2Info.Box14_Code_1
                                                                    objW2Info.Box14_1 = CDec(objW2Info.Box14_1 + Math.Abs(arrMiscDescriptionInfo(intChangeCounter)("HourAmt")))
                                                                Case objW2Info.Box14_Code_2
                                                                    objW2Info.Box14_2 = CDec(objW2Info.Box14_2 + Math.Abs(arrMiscDescriptionInfo(intChangeCounter)("HourAmt")))
                                                                Case objW2Info.Box14_Code_3
                                                                    objW2Info.Box14_3 = CDec(objW2Info.Box14_3 + Math.Abs(arrMiscDescriptionInfo(intChangeCounter)("HourAmt")))
                                                                Case objW2Info.Box14_Code_4
                                                                    objW2Info.Box14_4 = CDec(objW2Info.Box14_4 + Math.Abs(arrMiscDescriptionInfo(intChangeCounter)("HourAmt")))
                                                                Case Else
                                                                    ' The upper-cased W2Code becomes the new Box 14
                                                                    ' label, so later rows with the same code in any
                                                                    ' case add to this slot.
                                                                    AddNewCodeForBox14(objW2Info, arrSickInfo(0)("W2Code").ToString().ToUpper(), CDec(Math.Abs(arrMiscDescriptionInfo(intChangeCounter)("HourAmt"))), "")
                                                            End Select
                                                        End If
                                                    End If

                                                End If

                                            End If

                                            ' Worked example: this row's VacAmt totals 900, so the
                                            ' base rate is 900 / 3 = 300.00 and numVacAmt grows by
                                            ' 300. The same base rate applies when numYTDVacHrs
                                            ' times 40 is at or below numVacMinPay. For example, 2
                                            ' hours gives 80, which a numVacMinPay of 85 covers.
                                            ' Otherwise the base rate stays zero and nothing is
                                            ' added.
                                            If Not numTotalVacPay = 0 Then

                                                ' This is cleared so that a row that fails both
                                                ' tests adds zero to numVacAmt.
                                                numVacPayBaseRate = 0D

                                                ' Example: VacAmt 600 with numVacMinPay 0 gives 600
                                                ' / 3 = 200.00, which is added to numVacAmt.
                                                If numVacMinPay = 0 Then
                                                    numVacPayBaseRate = FormatNumber(numTotalVacPay / 3, 2)
                                                ElseIf (numYTDVacHrs * 40) <= numVacMinPay Then
                                                    numVacPayBaseRate = FormatNumber(numTotalVacPay / 3, 2)
                                                End If

                                                ' The sum runs across every change row of every
                                                ' vacation row for this employee. It is read only
                                                ' after all vacation rows are done.
                                                numVacAmt = numVacAmt + numVacPayBaseRate

                                            End If

                                        Next intChangeCounter

                                        ' Tax rows are linked to this vacation row by
                                        ' Supp_Hist_LedgerID matching its ChangeHistoryID, not by
                                        ' employee ID.
                                        strEmployeeIDFilter = "Supp_Hist_LedgerID = " & arrEmpVacInfo(intLoopCounter)("ChangeHistoryID")

                                        ' arrMiscDescriptionInfo can be reused because the
                                        ' change-row loop has finished. From here on it holds rows
                                        ' from tblTWHours.
                                        arrMiscDescriptionInfo = tblTWHours.Select(strEmployeeIDFilter)

                                        ' Each tax row adds its HourAmt to at most one target,
                                        ' chosen by ValueTypeID, or to none when no case matches.
                                        For intHourCounter = 0 To arrMiscDescriptionInfo.GetUpperBound(0)

                                            ' ValueTypeID picks the box for withheld tax: 15 for
                                            ' Box 2, 16 for Box 4, 17 for Box 6, 20 for state tax
                                            ' by DateTimeIn, 21 for Box 14 by TaxTypeID, and 22
                                            ' and 23 for local tax by Locality. Any other value is
                                            ' checked against the state-specific tax IDs.
                                            Select Case arrMiscDescriptionInfo(intHourCounter)("ValueTypeID")
                                                Case 15
                                                    ' The withholding boxes take HourAmt as stored, with
                                                    ' no sign change or rounding here.
                                                    objW2Info.Box2 = CDec(objW2Info.Box2 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                Case 16
                                                    objW2Info.Box4 = CDec(objW2Info.Box4 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                Case 17
                                                    objW2Info.Box6 = CDec(objW2Info.Box6 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                Case 20

                                                    ' The state code is upper-cased before matching Box
                                                    ' 15, so it matches only when the Box 15 states are
                                                    ' held in upper case. AddNewState gets False so the
                                                    ' amount lands on the tax side.
                                                    Select Case arrMiscDescriptionInfo(intHourCounter)("DateTimeIn").ToString().ToUpper()
                                                        Case objW2Info.Box15_1_State
                                                            ' Box 17 taxes go on the same line as the matching
                                                            ' Box 15 state, which keeps state wages and state
                                                            ' taxes paired by line.
                                                            objW2Info.Box17_1_Taxes = CDec(objW2Info.Box17_1_Taxes + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                        Case objW2Info.Box15_2_State
                                                            objW2Info.Box17_2_Taxes = CDec(objW2Info.Box17_2_Taxes + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                        Case Else
                                                            AddNewState(objW2Info, arrW2StateInfoAddText, arrW2StateInfo_Add_WagesData, _
                                                                        arrW2StateInfo_Add_TaxesData, arrMiscDescriptionInfo(intHourCounter)("DateTimeIn"), arrMiscDescriptionInfo(intHourCounter)("HourAmt"), False)
                                                    End Select

                                                ' Only TaxTypeID values in the listed state group or
                                                ' LC are reported. Any other TaxTypeID on a type 21
                                                ' row adds nothing.
                                                Case 21

                                                    Select Case arrMiscDescriptionInfo(intHourCounter)("TaxTypeID")
                                                        ' For these state codes, the row's DateTimeIn text
                                                        ' becomes the Box 14 code, so amounts with the same
                                                        ' description add up in one slot.
                                                        Case "PA", "OH", "MI", "KY", "IN", "MD", "MO", "AL", "DE", "WV"

                                                            'Now parse apart the describe for deductions
                                                            Select Case arrMiscDescriptionInfo(intHourCounter)("DateTimeIn").ToString().ToUpper()
                                                                ' Example: a PA row with DateTimeIn wage tax is
                                                                ' matched as WAGE TAX. The first such row creates
                                                                ' that label, and later rows with the same text add
                                                                ' to its slot.
                                                                Case objW2Info.Box14_Code_1
                                                                    objW2Info.Box14_1 = CDec(objW2Info.Box14_1 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                Case objW2Info.Box14_Code_2
                                                                    objW2Info.Box14_2 = CDec(objW2Info.Box14_2 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                Case objW2Info.Box14_Code_3
                                                                    objW2Info.Box14_3 = CDec(objW2Info.Box14_3 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                Case objW2Info.Box14_Code_4
                                                                    objW2Info.Box14_4 = CDec(objW2Info.Box14_4 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                Case Else
                                                                    ' The raw DateTimeIn is passed, and
                                                                    ' AddNewCodeForBox14 upper-cases it on storage,
                                                                    ' which keeps it equal to the upper-cased text
                                                                    ' matched above.
                                                                    AddNewCodeForBox14(objW2Info, arrMiscDescriptionInfo(intHourCounter)("DateTimeIn"), CType(arrMiscDescriptionInfo(intHourCounter)("HourAmt"), Decimal), "")
                                                            End Select

                                                        Case "LC"

                                                            ' LC rows are labelled with LOCAL plus their
                                                            ' DateTimeIn text, upper-cased before matching the
                                                            ' Box 14 slots.
                                                            strTaxDescription = "LOCAL " & arrMiscDescriptionInfo(intHourCounter)("DateTimeIn")

                                                            ' Example: DateTimeIn Metro becomes LOCAL METRO, and
                                                            ' a later LC row with the same text finds that slot
                                                            ' and adds to it.
                                                            Select Case strTaxDescription.ToUpper()
                                                                Case objW2Info.Box14_Code_1
                                                                    objW2Info.Box14_1 = CDec(objW2Info.Box14_1 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                Case objW2Info.Box14_Code_2
                                                                    objW2Info.Box14_2 = CDec(objW2Info.Box14_2 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                Case objW2Info.Box14_Code_3
                                                                    objW2Info.Box14_3 = CDec(objW2Info.Box14_3 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                Case objW2Info.Box14_Code_4
                                                                    objW2Info.Box14_4 = CDec(objW2Info.Box14_4 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                Case Else
                                                                    ' The label is upper-cased before it is passed, so
                                                                    ' the stored code equals the text that later rows
                                                                    ' are matched against.
                                                                    AddNewCodeForBox14(objW2Info, strTaxDescription.ToUpper(), CType(arrMiscDescriptionInfo(intHourCounter)("HourAmt"), Decimal), "")
                                                            End Select

                                                    End Select

                                                Case 22, 23

                                                    ' Local tax uses the same Box 20 matching as local
                                                    ' wages, so a locality on neither line is dropped.
                                                    Select Case arrMiscDescriptionInfo(intHourCounter)("Locality").ToString().ToUpper()
                                                        ' Rows with ValueTypeID 22 and 23 both go to Box 19
                                                        ' on the line whose Box 20 name matches, so their
                                                        ' amounts are combined there.
                                                        Case objW2Info.Box20_1_Locality
                                                            objW2Info.Box19_1_Taxes = CDec(objW2Info.Box19_1_Taxes + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                        Case objW2Info.Box20_2_Locality
                                                            objW2Info.Box19_2_Taxes = CDec(objW2Info.Box19_2_Taxes + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                    End Select

                                                Case Else

                                                    ' The branch follows the employee's StateCode, not
                                                    ' the state on the tax row. Only the tax IDs listed
                                                    ' for that state are reported, and a row whose TaxID
                                                    ' matches none of them adds nothing.
                                                    Select Case arrNJDescriptionInfo(0)("StateCode")
                                                        ' The three NJ tax IDs are tested in order and the
                                                        ' first equal one wins, so each NJ row adds to at
                                                        ' most one of the three labels.
                                                        Case "NJ"
                                                            ' intSTT_OR is loaded at the start of this method.
                                                            ' The other tax IDs compared in this block are read
                                                            ' from module-level values as they stand when this
                                                            ' runs.
                                                            If arrMiscDescriptionInfo(intHourCounter)("TaxID") = intWDUIHC_NJ Then
                                                                ' Each fixed label is matched against the four Box
                                                                ' 14 slots in order. AddNewCodeForBox14 receives the
                                                                ' amount only when no slot already holds that label.
                                                                Select Case "UI/HC/WD"
                                                                    ' The labels are already upper case, which matches
                                                                    ' the upper-cased codes AddNewCodeForBox14 stores,
                                                                    ' so a label placed once is found by every later
                                                                    ' row.
                                                                    Case objW2Info.Box14_Code_1
                                                                        objW2Info.Box14_1 = CDec(objW2Info.Box14_1 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_2
                                                                        objW2Info.Box14_2 = CDec(objW2Info.Box14_2 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_3
                                                                        objW2Info.Box14_3 = CDec(objW2Info.Box14_3 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_4
                                                                        objW2Info.Box14_4 = CDec(objW2Info.Box14_4 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case Else
                                                                        ' Example: with slots 1 and 2 holding NJ SDI and NJ
                                                                        ' FLI, the first UI/HC/WD row lands in slot 3, and
                                                                        ' later ones add to it.
                                                                        AddNewCodeForBox14(objW2Info, "UI/HC/WD", CType(arrMiscDescriptionInfo(intHourCounter)("HourAmt"), Decimal), "")
                                                                End Select
                                                            ElseIf arrMiscDescriptionInfo(intHourCounter)("TaxID") = intSDI_NJ Then
                                                                ' On the tax side NJ SDI is matched against all four
                                                                ' slots, whereas the wage-side SDI steps test slot 1
                                                                ' only.
                                                                Select Case "NJ SDI"
                                                                    Case objW2Info.Box14_Code_1
                                                                        objW2Info.Box14_1 = CDec(objW2Info.Box14_1 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_2
                                                                        objW2Info.Box14_2 = CDec(objW2Info.Box14_2 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_3
                                                                        objW2Info.Box14_3 = CDec(objW2Info.Box14_3 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_4
                                                                        objW2Info.Box14_4 = CDec(objW2Info.Box14_4 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case Else
                                                                        AddNewCodeForBox14(objW2Info, "NJ SDI", CType(arrMiscDescriptionInfo(intHourCounter)("HourAmt"), Decimal), "")
                                                                End Select
                                                            ElseIf arrMiscDescriptionInfo(intHourCounter)("TaxID") = intFLI_NJ Then
                                                                Select Case "NJ FLI"
                                                                    Case objW2Info.Box14_Code_1
                                                                        objW2Info.Box14_1 = CDec(objW2Info.Box14_1 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_2
                                                                        objW2Info.Box14_2 = CDec(objW2Info.Box14_2 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_3
                                                                        objW2Info.Box14_3 = CDec(objW2Info.Box14_3 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_4
                                                                        objW2Info.Box14_4 = CDec(objW2Info.Box14_4 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case Else
                                                                        AddNewCodeForBox14(objW2Info, "NJ FLI", CType(arrMiscDescriptionInfo(intHourCounter)("HourAmt"), Decimal), "")
                                                                End Select
                                                            End If
                                                        ' Each of the following states tests a single tax
                                                        ' ID, so at most one fixed label per state comes
                                                        ' from this block.
                                                        Case "CO"
                                                            If arrMiscDescriptionInfo(intHourCounter)("TaxID") = intFAMLI_CO Then
                                                                Select Case "FAMLI"
                                                                    Case objW2Info.Box14_Code_1
                                                                        objW2Info.Box14_1 = CDec(objW2Info.Box14_1 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_2
                                                                        objW2Info.Box14_2 = CDec(objW2Info.Box14_2 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_3
                                                                        objW2Info.Box14_3 = CDec(objW2Info.Box14_3 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_4
                                                                        objW2Info.Box14_4 = CDec(objW2Info.Box14_4 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case Else
                                                                        AddNewCodeForBox14(objW2Info, "FAMLI", CType(arrMiscDescriptionInfo(intHourCounter)("HourAmt"), Decimal), "")
                                                                End Select
                                                            End If
                                                        Case "CT"
                                                            If arrMiscDescriptionInfo(intHourCounter)("TaxID") = intPFML_CT Then
                                                                Select Case "PFML"
                                                                    Case objW2Info.Box14_Code_1
                                                                        objW2Info.Box14_1 = CDec(objW2Info.Box14_1 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_2
                                                                        objW2Info.Box14_2 = CDec(objW2Info.Box14_2 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_3
                                                                        objW2Info.Box14_3 = CDec(objW2Info.Box14_3 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_4
                                                                        objW2Info.Box14_4 = CDec(objW2Info.Box14_4 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case Else
                                                                        AddNewCodeForBox14(objW2Info, "PFML", CType(arrMiscDescriptionInfo(intHourCounter)("HourAmt"), Decimal), "")
                                                                End Select
                                                            End If
                                                        Case "OR"
                                                            ' intSTT_OR is the only tax ID in this block whose
                                                            ' value is set within this method, by
                                                            ' RetrieveStatewideTransitTaxID before the tables
                                                            ' load.
                                                            If arrMiscDescriptionInfo(intHourCounter)("TaxID") = intSTT_OR Then
                                                                Select Case "OR STT"
                                                                    Case objW2Info.Box14_Code_1
                                                                        objW2Info.Box14_1 = CDec(objW2Info.Box14_1 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_2
                                                                        objW2Info.Box14_2 = CDec(objW2Info.Box14_2 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_3
                                                                        objW2Info.Box14_3 = CDec(objW2Info.Box14_3 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_4
                                                                        objW2Info.Box14_4 = CDec(objW2Info.Box14_4 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case Else
                                                                        AddNewCodeForBox14(objW2Info, "OR STT", CType(arrMiscDescriptionInfo(intHourCounter)("HourAmt"), Decimal), "")
                                                                End Select
                                                            End If
                                                        Case "NY"
                                                            If arrMiscDescriptionInfo(intHourCounter)("TaxID") = intPFL_NY Then
                                                                Select Case "NY PFL"
                                                                    Case objW2Info.Box14_Code_1
                                                                        objW2Info.Box14_1 = CDec(objW2Info.Box14_1 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_2
                                                                        objW2Info.Box14_2 = CDec(objW2Info.Box14_2 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_3
                                                                        objW2Info.Box14_3 = CDec(objW2Info.Box14_3 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_4
                                                                        objW2Info.Box14_4 = CDec(objW2Info.Box14_4 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case Else
                                                                        AddNewCodeForBox14(objW2Info, "NY PFL", CType(arrMiscDescriptionInfo(intHourCounter)("HourAmt"), Decimal), "")
                                                                End Select
                                                            End If
                                                        Case "ME"
                                                            If arrMiscDescriptionInfo(intHourCounter)("TaxID") = intFML_ME Then
                                                                Select Case "ME FML"
                                                                    Case objW2Info.Box14_Code_1
                                                                        objW2Info.Box14_1 = CDec(objW2Info.Box14_1 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_2
                                                                        objW2Info.Box14_2 = CDec(objW2Info.Box14_2 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_3
                                                                        objW2Info.Box14_3 = CDec(objW2Info.Box14_3 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case objW2Info.Box14_Code_4
                                                                        objW2Info.Box14_4 = CDec(objW2Info.Box14_4 + arrMiscDescriptionInfo(intHourCounter)("HourAmt"))
                                                                    Case Else
                                                                        AddNewCodeForBox14(objW2Info, "ME FML", CType(arrMiscDescriptionInfo(intHourCounter)("HourAmt"), Decimal), "")
                                                                End Select
                                                            End If
                                                    End Select

                                            End Select

                                        Next intHourCounter

                                    Next intLoopCounter

                                    ' numVacAmt is capped at the limit chosen by marital status,
                                    ' rounded to two places and reported under code DD. For
                                    ' example, 12,500 against a limit of 10,000 reports 10,000.00.
                                    ' This applies only for years past the one in the condition
                                    ' and only when the total is positive.
                                    If g_Year > 2025 And numVacAmt > 0 Then
                                        ' Because the test is >=, a total exactly at the limit is
                                        ' replaced by the same value, so only larger totals
                                        ' change.
                                        If numVacAmt >= numW2LimitForDeferredComp Then numVacAmt = numW2LimitForDeferredComp
                                        ' DD goes straight to AddNewCodeForBox12 without a slot
                                        ' check, so it takes the next free slot after any PL or
                                        ' meal-detail codes placed earlier.
                                        Call AddNewCodeForBox12(objW2Info, "DD", CType(FormatNumber(numVacAmt, 2), Decimal))
                                    End If

                                    If bolUseMinimumLastWeek Then
                                        ' A blank LastWorkDayOfYear falls back to the fixed label
                                        ' MIN-LAST-PAY-WK. IIf evaluates both branches before
                                        ' choosing.
                                        objW2Info.Box14b_Code_1 = IIf(arrNJDescriptionInfo(0)("LastWorkDayOfYear") = "", "MIN-LAST-PAY-WK", arrNJDescriptionInfo(0)("LastWorkDayOfYear"))
                                        ' HolidayHours is assigned as read from the description
                                        ' row, without formatting.
                                        objW2Info.Box14b_Code_2 = arrNJDescriptionInfo(0)("HolidayHours")
                                    Else
                                        ' Set to empty strings so the statement carries blank Box
                                        ' 14b text when no row qualified for the minimum-last-week
                                        ' case.
                                        objW2Info.Box14b_Code_1 = ""
                                        objW2Info.Box14b_Code_2 = ""
                                    End If

                                    'Add to the employee list
                                    lstEmployeeW2Info.Add(objW2Info)

                                    'Now check if there is any state info to add to the Auxillary table
                                    If Not IsNothing(arrW2StateInfoAddText(0)) Then
                                        ' A non-Nothing entry 0 shows that AddNewState filled the
                                        ' first overflow slot. Every later index was added by
                                        ' ReDim together with a code, so the loop covers all extra
                                        ' states.
                                        For intLoop As Integer = 0 To arrW2StateInfoAddText.Length - 1
                                            ' Extra states whose wages and taxes both end at zero
                                            ' are not saved.
                                            If arrW2StateInfo_Add_WagesData(intLoop) <> 0 Or arrW2StateInfo_Add_TaxesData(intLoop) <> 0 Then
                                                ' A new object is made for each state that is kept,
                                                ' so each list entry is separate.
                                                Dim objW2StateInfo As W2StateInfo = New W2StateInfo

                                                ' The state code is stored as AddNewState received
                                                ' it, without upper-casing.
                                                objW2StateInfo.strStateCode = arrW2StateInfoAddText(intLoop)
                                                ' strStateID is filled with the employee ID, not a
                                                ' state identifier.
                                                objW2StateInfo.strStateID = rEmpDetail("Hist_EmployeeID").ToString()
                                                ' Rounded to two places. FormatNumber returns a
                                                ' String that is converted back to Decimal on
                                                ' assignment.
                                                objW2StateInfo.decStateWages = FormatNumber(arrW2StateInfo_Add_WagesData(intLoop), 2)
                                                objW2StateInfo.decStateTaxes = FormatNumber(arrW2StateInfo_Add_TaxesData(intLoop), 2)

                                                ' This list spans all employees, and each row is
                                                ' tied back to its employee only through strStateID.
                                                Call lstW2AuxStateInfo.Add(objW2StateInfo)
                                            End If
                                        Next intLoop
                                    End If

                                End If
                            End While
                        End Using
                    Catch exError As Exception
                        ' An error inside the reader loop stops processing of the remaining
                        ' employees. The Finally block below still runs.
                        MsgBox(exError.Message)
                    Finally
                        'Close the connection.
                        cnnDatabase.Close()

                        ' This runs in Finally, so statements built before an error are still
                        ' saved. The auxiliary state rows are saved after the statements.
                        If lstEmployeeW2Info.Count > 0 Then
                            ' The statements are saved in reader order, which follows Locality and
                            ' then ChangeDate.
                            Call SaveEntires_W2(strW2Year, lstEmployeeW2Info)
                        End If

                        If lstW2AuxStateInfo.Count > 0 Then
                            ' The auxiliary rows are saved after the statements, and only when at
                            ' least one extra state ended with a nonzero total.
                            Call AddW2AUXStateInfo(strW2Year, lstW2AuxStateInfo)
                        End If

                    End Try
                End Using
            End Using

        Catch exceptionError As Exception
            ' Errors raised before the reader starts, such as in the table queries, are shown here
            ' and nothing is saved. Errors from the save calls in Finally also end up here.
            MsgBox(exceptionError.Message)
        End Try

    End Sub

#End Region

End Module
