' Builds one PDF of pay stubs, three per page, for the visible employee rows in a grid, then saves
' it, hands it to StartAndWaitProcess and deletes the file. Every payroll, deduction, time-card
' and schedule table is loaded once before the loop and then filtered in memory per employee with
' DataTable.Select. For each printed stub, pay lines and deduction lines come from
' NewGetPayInformation and NewGetDeductionInformation and are drawn side by side with running
' totals. Vacation and sick figures come from PayStub_VacationAndSickTimeCalculation. The vertical
' origin of each stub advances by 253 points until three stubs fill a page.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports C1.C1Pdf

Partial Module Module_PrintChecks

    Friend Sub NewPrintPayStubFormatThree(ByRef C1PdfDocument1 As C1PdfDocument, ByVal C1FlexGrid1 As C1FlexGrid, _
            ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal blnPrintPTO As Boolean, ByVal strFont As String, _
            ByVal blnPrintPieceworkCheck As Boolean, ByVal blnSuppressSSN As Boolean)

        ' Output path is the database folder plus the company ID plus "Pay Stubs.pdf", so each
        ' company writes its own file name; the Finally block removes it.
        Dim strFileName As String = g_strDatabasePath & g_strMyCompanyID & "Pay Stubs.pdf"
        Dim datHireDate As Date
        Dim decTotalDeductionAmt As Decimal
        Dim decTotalPayAmt As Decimal
        Dim decTotalGrossAmt As Decimal
        Dim decTotalCurrentDedAmt As Decimal
        Dim decTotalYTDDedAmt As Decimal
        Dim oImage As System.Drawing.Image
        Dim strLogoFile As String
        Dim lngLineSpacing As Integer

        Dim lngFontSize As Integer

        Dim lngSubPageCount As Integer
        Dim lngX1, lngX2, lngX3, lngX4, lngX5, lngX6, lngX7, lngX8 As Integer

        Dim intRecordCount As Int32
        Dim strSSN As String = String.Empty

        ' Start of the year-to-date window: January 1 of the year that datFirstDay falls in. For
        ' example, a first day in March gives January 1 of that year. History queries below run
        ' from this date to datLastDay.
        datHireDate = Date.Parse("1/1/" & datFirstDay.Year, System.Globalization.CultureInfo.InvariantCulture)

        ' Despite its name, lngLineSpacing (25) acts as the left margin: it is the X of the
        ' department line and is added to every column offset below.
        lngLineSpacing = 25
        ' lngFontSize is the Y origin of the current stub, not a font size. Every field's Y is
        ' this value plus a fixed offset, and it moves by 253 per stub at the Select Case near the
        ' end.
        lngFontSize = 10

        lngSubPageCount = 0

        ' Column X offsets, each added to the 25 margin. Pay columns land at 30, 115, 160, 200 and
        ' 275. Deduction columns land at 345, 445 and 520.
        lngX1 = 5
        lngX2 = 90
        lngX3 = 135
        lngX4 = 175
        lngX5 = 250

        lngX6 = 320
        lngX7 = 420
        lngX8 = 495

        decTotalDeductionAmt = 0
        decTotalPayAmt = 0
        decTotalGrossAmt = 0
        decTotalCurrentDedAmt = 0
        decTotalYTDDedAmt = 0

        intRecordCount = 0

        Dim objMainSecurityManager As WELSANOR.MainSecurityManager

        ' The document is passed ByRef and may hold pages from an earlier run, so it is emptied
        ' before anything is drawn.
        C1PdfDocument1.Clear()

        strLogoFile = ""
        ' With Option Strict Off, a non-zero Len counts as True. When strLogoFile names an
        ' embedded resource, that image is stretched over the whole page as a background. The same
        ' is repeated for each new page further down.
        If Len(strLogoFile) Then
            Dim Str As System.IO.Stream = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(strLogoFile)
            oImage = System.Drawing.Image.FromStream(Str)
            C1PdfDocument1.DrawImage(oImage, C1PdfDocument1.PageRectangle)
        End If

        ' Fonts are declared outside the Try and set to Nothing so the Finally block can dispose
        ' whichever ones were actually created.
        Dim objFonta As Font = Nothing
        Dim objFontb As Font = Nothing
        Dim objFontc As Font = Nothing
        Dim objFontd As Font = Nothing

        Try
            Dim rsPayInfo As DataTable
            Dim rsDedInfo As DataTable
            Dim rsPayHistoryInfo As DataTable
            Dim rsDedHistoryInfo As DataTable
            Dim rsEmployeeRecordset As DataTable
            Dim rsEmployeeControlTable As DataTable
            Dim rsEmployeeDirectDepositInfo As DataTable
            Dim rsPTOTable As DataTable
            Dim rsPaidHolidaysTable As DataTable
            Dim rsVacationAccrualSchedule As DataTable
            Dim rsVacationLimitSchedule As DataTable
            Dim rsSickAccrualSchedule As DataTable
            Dim rsSickLimitSchedule As DataTable

            Dim strNameCheck As String

            'Print this format only if multiple checks per page
            strNameCheck = String.Empty

            objFonta = New Font(strFont, 11)
            objFontb = New Font(strFont, 9)
            objFontc = New Font(strFont, 11, FontStyle.Bold)
            objFontd = New Font(strFont, 11, FontStyle.Italic)

            Dim strQuery As String = String.Empty

            ' All tables are fetched before the loop, ordered by employee where later lookups
            ' depend on it. Each stub then uses Select on these tables instead of a new query per
            ' employee.
            strQuery = "SELECT * FROM tblPayrollDirectDeposit" & _
                " ORDER BY fldEmployeeNumber"
            rsEmployeeDirectDepositInfo = QueryDatabaseForTable("ZZZZ_PayStub_EmployeeDirectDeposit", strQuery)

            strQuery = "SELECT * FROM tblEmployeeControlTable" & _
                " ORDER BY fldEmployeeNumber"
            rsEmployeeControlTable = QueryDatabaseForTable("ZZZZ_PayStub_EmployeeControlTable", strQuery)

            ' Pay, deduction, payroll history, time-card total and holiday tables cover the whole
            ' window from January 1 to datLastDay, so year-to-date sums can be formed from them.
            strQuery = "SELECT * FROM tblTimeCardPayInfo" & _
                " WHERE ProcessPayDate >= '" & datHireDate.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND ProcessPayDate <= '" & _
                datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' ORDER BY fldEmployeeNumber, ProcessPayDate"
            rsPayInfo = QueryDatabaseForTable("ZZZZ_PayStub_PayInfo", strQuery)

            strQuery = "SELECT * FROM tblTimeCardDedInfo" & _
                " WHERE ProcessPayDate >= '" & datHireDate.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND ProcessPayDate <= '" & _
                datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' ORDER BY fldEmployeeNumber, ProcessPayDate"
            rsDedInfo = QueryDatabaseForTable("ZZZZ_PayStub_DeductionInfo", strQuery)

            ' Only employees whose PayEndDate lies inside the datFirstDay to datLastDay period and
            ' whose HourlySalariedBoth is not 'H' are candidates. A grid row with no match here
            ' prints nothing.
            strQuery = "SELECT * FROM tblEmployeeMaster" & _
                " WHERE HourlySalariedBoth <> 'H' AND PayEndDate >= '" & datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND PayEndDate <= '" & _
                datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' ORDER BY fldEmployeeNumber"
            rsEmployeeRecordset = QueryDatabaseForTable("ZZZZ_PayStub_EmployeeMaster", strQuery)

            strQuery = "SELECT * FROM tblPayroll" & _
                " WHERE ProcessPayDate >= '" & datHireDate.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND ProcessPayDate <= '" & _
                datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' ORDER BY fldEmployeeNumber, ProcessPayDate"
            rsPayHistoryInfo = QueryDatabaseForTable("ZZZZ_PayStub_PayHistory", strQuery)

            strQuery = "SELECT * FROM tblDeductions" & _
                " WHERE ProcessPayDate >= '" & datHireDate.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND ProcessPayDate <= '" & _
                datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' ORDER BY fldEmployeeNumber, ProcessPayDate"
            rsDedHistoryInfo = QueryDatabaseForTable("ZZZZ_PayStub_DeductionHistory", strQuery)

            'PTO CALC
            strQuery = "SELECT * FROM tblTimeCardTotal" & _
                " WHERE ProcessPayDate >= '" & datHireDate.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND ProcessPayDate <= '" & _
                datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"
            rsPTOTable = QueryDatabaseForTable("ZZZZ_PayStub_TimeCardTotal", strQuery)

            strQuery = "SELECT * FROM tblTimeCardHoliday" & _
            " WHERE ProcessPayDate >= '" & datHireDate.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' AND ProcessPayDate <= '" & _
            datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' ORDER BY fldEmployeeNumber, CheckDate, HolidayDate"
            rsPaidHolidaysTable = QueryDatabaseForTable("ZZZZ_PayStub_TimeCardHoliday", strQuery)

            'VACATION AND SICK TIME
            strQuery = "SELECT * FROM tblVacationAccrualSchedule"
            ' The accrual and limit schedule tables are read whole, with no date or employee
            ' filter.
            rsVacationAccrualSchedule = QueryDatabaseForTable("ZZZZ_PayStub_VacationAccrualSchedule", strQuery)

            strQuery = "SELECT * FROM tblVacationLimitSchedule"
            rsVacationLimitSchedule = QueryDatabaseForTable("ZZZZ_PayStub_VacationLimitSchedule", strQuery)

            strQuery = "SELECT * FROM tblSickAccrualSchedule"
            rsSickAccrualSchedule = QueryDatabaseForTable("ZZZZ_PayStub_SickAccrualSchedule", strQuery)

            strQuery = "SELECT * FROM tblSickLimitSchedule"
            rsSickLimitSchedule = QueryDatabaseForTable("ZZZZ_PayStub_SickLimitSchedule", strQuery)


            Dim decYTDPayAmt As Decimal = 0
            Dim strYTDName As String = String.Empty
            Dim PageRectangleF As RectangleF = C1PdfDocument1.PageRectangle

            ' One StringFormat serves every DrawString call. Its centre line alignment vertically
            ' centres text in the 25-point-high rectangle.
            Dim objFormat As New StringFormat
            ' blnMorePages defers the page break until the next stub is actually printed, so a run
            ' ending on a third stub leaves no empty trailing page.
            Dim blnMorePages As Boolean = False

            ' The loop starts at row 1, so grid row 0 is never treated as an employee. Hidden rows
            ' are skipped, which lets the grid's filtering decide who gets a stub.
            For intCounter As Integer = 1 To C1FlexGrid1.Rows.Count - 1

                If C1FlexGrid1.Rows(intCounter).Visible Then

                    ' Totals are reset per grid row, so each stub's totals cover only that
                    ' employee's lines.
                    decTotalDeductionAmt = 0
                    decTotalPayAmt = 0
                    decTotalGrossAmt = 0
                    decTotalCurrentDedAmt = 0
                    decTotalYTDDedAmt = 0

                    ' Grid column 1 holds the employee number. It is placed unquoted into the
                    ' Select filter, and the first matching master row is the one used.
                    strNameCheck = "fldEmployeeNumber = " & C1FlexGrid1(intCounter, 1).ToString
                    Dim rsEmployeeRow() As DataRow = rsEmployeeRecordset.Select(strNameCheck)

                    If rsEmployeeRow.Length Then

                        Dim strEmployeeNumbers As String = CStr(rsEmployeeRow(0).Item("fldEmployeeNumber"))
                        ' datPayEndDate from the master row is the period end passed to all three
                        ' helper calls below.
                        Dim datPayEndDate As Date = CDate(rsEmployeeRow(0).Item("PayEndDate"))
                        strNameCheck = CStr("fldEmployeeNumber = " & rsEmployeeRow(0).Item("fldEmployeeNumber"))

                        ' Control and direct-deposit rows are looked up by the master row's
                        ' employee number. A missing direct-deposit row only drops the name
                        ' fallback and the SSN line.
                        Dim rsEmployeeControlRow() As DataRow = rsEmployeeControlTable.Select(strNameCheck)

                        strNameCheck = "fldEmployeeNumber = " & strEmployeeNumbers
                        Dim rsEmployeeDirectDepositRow() As DataRow = rsEmployeeDirectDepositInfo.Select(strNameCheck)

                        If rsEmployeeControlRow.Length Then    'NEED THIS HERE TO CONTROL THE LINE SPACE
                            ' intRecordCount counts stubs on the current page (1 to 3). It is
                            ' raised only when a control row exists, so skipped employees do not
                            ' use up a slot.
                            intRecordCount += 1

                            ' A page break is due from the previous third stub. Start the page
                            ' before drawing this stub.
                            If blnMorePages Then
                                C1PdfDocument1.NewPage()

                                If Len(strLogoFile) Then
                                    Dim Str As System.IO.Stream = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(strLogoFile)
                                    oImage = System.Drawing.Image.FromStream(Str)
                                    C1PdfDocument1.DrawImage(oImage, C1PdfDocument1.PageRectangle)
                                End If

                                blnMorePages = False
                            End If

                            ' The rectangle is rebuilt per stub: width 1000, height 25, top at the
                            ' stub origin. After this, only X and Y are changed, field by field.
                            PageRectangleF = New RectangleF(lngLineSpacing, lngFontSize, 1000, 25)

                            objFormat.LineAlignment = StringAlignment.Center
                            objFormat.Alignment = StringAlignment.Near

                            ' Right-hand block at X 450 holds company, first address line and
                            ' street, stacked at origin +0, +10 and +20. The department name sits
                            ' at the left margin at +10.
                            PageRectangleF.X = 450
                            C1PdfDocument1.DrawString(rsEmployeeControlRow(0).Item("fldCompany").ToString & "", objFontb, Brushes.Black, PageRectangleF, objFormat)
                            PageRectangleF.Y = lngFontSize + 10
                            PageRectangleF.X = lngLineSpacing
                            C1PdfDocument1.DrawString(rsEmployeeControlRow(0).Item("fldDepartment").ToString & "", objFontc, Brushes.Black, PageRectangleF, objFormat)
                            PageRectangleF.X = 450
                            C1PdfDocument1.DrawString(rsEmployeeControlRow(0).Item("fldAddress1").ToString & "", objFontb, Brushes.Black, PageRectangleF, objFormat)

                            PageRectangleF.Y = lngFontSize + 20
                            C1PdfDocument1.DrawString(rsEmployeeControlRow(0).Item("fldStreet").ToString & "", objFontb, Brushes.Black, PageRectangleF, objFormat)

                            PageRectangleF.X = 105
                            PageRectangleF.Y = lngFontSize + 30

                            ' Grid column 6 overrides the printed name. When it is blank,
                            ' fldMatchCode is read from the first direct-deposit row, if one
                            ' exists.
                            If C1FlexGrid1(intCounter, 6).ToString.Trim.Length > 0 Then
                                C1PdfDocument1.DrawString(C1FlexGrid1(intCounter, 6).ToString, objFonta, Brushes.Black, PageRectangleF, objFormat)
                            ElseIf rsEmployeeDirectDepositRow.Length Then
                                C1PdfDocument1.DrawString(rsEmployeeDirectDepositRow(0).Item("fldMatchCode").ToString & "", objFonta, Brushes.Black, PageRectangleF, objFormat)
                            End If

                            ' Grid column 5 is printed at X 360 on the name line (origin +30).
                            PageRectangleF.X = 360
                            C1PdfDocument1.DrawString(C1FlexGrid1(intCounter, 5).ToString, objFonta, Brushes.Black, PageRectangleF, objFormat)

                            PageRectangleF.X = 85
                            PageRectangleF.Y = lngFontSize + 45
                            ' Second header row at origin +45: the master PayEndDate at X 85,
                            ' PayGroupEndDate at X 170, and grid column 3 at X 360.
                            C1PdfDocument1.DrawString(CDate(rsEmployeeRow(0).Item("PayEndDate")).ToShortDateString, objFonta, Brushes.Black, PageRectangleF, objFormat)

                            PageRectangleF.X = 170
                            C1PdfDocument1.DrawString(CDate(rsEmployeeRow(0).Item("PayGroupEndDate")).ToShortDateString, objFonta, Brushes.Black, PageRectangleF, objFormat)

                            PageRectangleF.X = 360
                            ' CDate throws if grid column 3 is not a date. That exception ends the
                            ' whole run through the outer Catch, and no PDF is saved.
                            C1PdfDocument1.DrawString(CDate(C1FlexGrid1(intCounter, 3)).ToShortDateString, objFonta, Brushes.Black, PageRectangleF, objFormat)

                            PageRectangleF.X = 500
                            ' Grid column 4 is optional. If it is Nothing, the X 500 slot stays
                            ' blank.
                            If Not IsNothing(C1FlexGrid1(intCounter, 4)) Then
                                C1PdfDocument1.DrawString(C1FlexGrid1(intCounter, 4).ToString, objFonta, Brushes.Black, PageRectangleF, objFormat)
                            End If

                            ' Detail lines start at origin +70 and each line moves down 15. For
                            ' example, the first stub's third pay line sits at 10 + 70 + 30 = 110.
                            PageRectangleF.Y = lngFontSize + 70

                            Dim rsPayInfoRow As New List(Of CheckPayInformationStruct)
                            ' The helper fills rsPayInfoRow from the history and current tables.
                            ' The lines are drawn only when it returns True.
                            If NewGetPayInformation(rsPayInfoRow, rsPayHistoryInfo, rsPayInfo, rsVacationLimitSchedule, _
                                    C1FlexGrid1(intCounter, 1).ToString, datPayEndDate, _
                                    strEmployeeNumbers, blnPrintPieceworkCheck) Then

                                For Each paystru As CheckPayInformationStruct In rsPayInfoRow

                                    PageRectangleF.X = lngLineSpacing + lngX1
                                    ' Descriptions longer than 16 characters are cut to their
                                    ' first 16. For example, a 20-character earning name shows
                                    ' only its first 16 characters.
                                    If paystru._p1.Length < 17 Then
                                        C1PdfDocument1.DrawString(paystru._p1, objFontb, Brushes.Black, PageRectangleF, objFormat)
                                    Else
                                        C1PdfDocument1.DrawString(paystru._p1.Substring(0, 16), objFontb, Brushes.Black, PageRectangleF, objFormat)
                                    End If

                                    ' Zero values in the hours, _p3 and _p4 columns are left blank
                                    ' rather than printed as 0.00. _p5 is always printed.
                                    If paystru._p2 <> 0 Then
                                        'p2 = HOURS
                                        PageRectangleF.X = lngLineSpacing + lngX2
                                        ' On a piecework check with a non-zero _p6, the hours cell
                                        ' shows both values. For example, 40 and 32.5 print as
                                        ' "40.00 / 32.50".
                                        If blnPrintPieceworkCheck And paystru._p6 <> 0 Then
                                            'PRINT REGULAR HOURS FOR PIECEWORK CHECK
                                            C1PdfDocument1.DrawString(Format(paystru._p2, "0.00") & " / " & Format(paystru._p6, "0.00"), objFontb, Brushes.Black, PageRectangleF, objFormat)
                                        Else
                                            C1PdfDocument1.DrawString(Format(paystru._p2, "0.00"), objFontb, Brushes.Black, PageRectangleF, objFormat)
                                        End If
                                    End If

                                    If paystru._p3 <> 0 Then
                                        PageRectangleF.X = lngLineSpacing + lngX3
                                        C1PdfDocument1.DrawString(CStr(paystru._p3), objFontb, Brushes.Black, PageRectangleF, objFormat)
                                    End If

                                    If paystru._p4 <> 0 Then
                                        PageRectangleF.X = lngLineSpacing + lngX4
                                        C1PdfDocument1.DrawString(Format(paystru._p4, "0.00"), objFontb, Brushes.Black, PageRectangleF, objFormat)
                                    End If

                                    PageRectangleF.X = lngLineSpacing + lngX5
                                    C1PdfDocument1.DrawString(Format(paystru._p5, "0.00"), objFontb, Brushes.Black, PageRectangleF, objFormat)

                                    PageRectangleF.Y = PageRectangleF.Y + 15

                                    ' These sums feed the totals row. _p3 goes to decTotalPayAmt,
                                    ' _p4 to decTotalDeductionAmt and _p5 to decTotalGrossAmt.
                                    decTotalPayAmt = decTotalPayAmt + paystru._p3
                                    decTotalDeductionAmt = decTotalDeductionAmt + paystru._p4
                                    decTotalGrossAmt = decTotalGrossAmt + paystru._p5

                                Next
                            End If

                            ' Y returns to origin +70 so deduction lines print beside the pay
                            ' lines in the right-hand columns instead of below them.
                            PageRectangleF.Y = lngFontSize + 70

                            Dim rsDedInfoRow As New List(Of CheckDedInformationStruct)
                            ' Same pattern as the pay lines: the list is drawn only when
                            ' NewGetDeductionInformation returns True.
                            If NewGetDeductionInformation(rsDedInfoRow, rsDedHistoryInfo, rsDedInfo, rsVacationLimitSchedule, _
                                 C1FlexGrid1(intCounter, 1).ToString, datPayEndDate, strEmployeeNumbers) Then

                                For Each dedstru As CheckDedInformationStruct In rsDedInfoRow

                                    PageRectangleF.X = lngLineSpacing + lngX6
                                    ' Deduction names follow the same 16-character cut. _p2 is
                                    ' skipped when zero, and _p3 is always printed.
                                    If dedstru._p1.Length < 17 Then
                                        C1PdfDocument1.DrawString(dedstru._p1, objFontb, Brushes.Black, PageRectangleF, objFormat)
                                    Else
                                        C1PdfDocument1.DrawString(dedstru._p1.Substring(0, 16), objFontb, Brushes.Black, PageRectangleF, objFormat)
                                    End If

                                    If dedstru._p2 <> 0 Then
                                        PageRectangleF.X = lngLineSpacing + lngX7
                                        C1PdfDocument1.DrawString(Format(dedstru._p2, "0.00"), objFontb, Brushes.Black, PageRectangleF, objFormat)
                                    End If

                                    PageRectangleF.X = lngLineSpacing + lngX8
                                    C1PdfDocument1.DrawString(Format(dedstru._p3, "0.00"), objFontb, Brushes.Black, PageRectangleF, objFormat)

                                    PageRectangleF.Y = PageRectangleF.Y + 15

                                    ' _p2 adds to the current-deduction total and _p3 to the
                                    ' year-to-date deduction total, both printed on the totals
                                    ' row.
                                    decTotalCurrentDedAmt = decTotalCurrentDedAmt + dedstru._p2
                                    decTotalYTDDedAmt = decTotalYTDDedAmt + dedstru._p3

                                Next
                            End If

                            ' These counters start at zero for every stub. Only the vacation and
                            ' sick values are printed below, through ConvertMinutesToHours.
                            Dim dblActualHolidayPayHours As Integer = 0
                            Dim dblSickHoursUsed As Integer = 0
                            Dim dblRegHoursUnused As Integer = 0
                            Dim dblRegHoursAccrued As Integer = 0
                            Dim dblSickHoursAccrued As Integer = 0
                            Dim dblRegHoursUsed As Integer = 0
                            Dim dblActualVacationPayHours As Integer = 0
                            Dim dblActualSickPayHours As Integer = 0

                            'PRINT PTO TIME
                            If g_blnDefaultPrintVacationAndSickTimeOnChecks_Setup Then
                                'JUST NEED TO CALCULATE VAC AND SICK TIME USED, FOR THE PAY PERIOD DATES
                                PayStub_VacationAndSickTimeCalculation(rsPTOTable, rsPaidHolidaysTable, rsVacationAccrualSchedule, _
                                       rsSickAccrualSchedule, rsSickLimitSchedule, rsEmployeeDirectDepositInfo, _
                                        C1FlexGrid1(intCounter, 1).ToString, datPayEndDate, strEmployeeNumbers, _
                                        dblActualVacationPayHours, dblActualSickPayHours, dblRegHoursUnused, _
                                        dblRegHoursAccrued, dblSickHoursAccrued, dblRegHoursUsed)

                                ' The time-off rows sit at origin +185 and +195, label at the left
                                ' margin and value at X 115. They appear only when the global
                                ' setup flag is on.
                                PageRectangleF.Y = lngFontSize + 185
                                PageRectangleF.X = lngLineSpacing

                                ' blnPrintPTO only changes the label: "PTO Time" instead of
                                ' "Vacation Time". The value printed is the same.
                                If blnPrintPTO Then
                                    C1PdfDocument1.DrawString("PTO Time", objFontb, Brushes.Black, PageRectangleF, objFormat)
                                Else
                                    C1PdfDocument1.DrawString("Vacation Time", objFontb, Brushes.Black, PageRectangleF, objFormat)
                                End If

                                PageRectangleF.X = lngLineSpacing + lngX2
                                C1PdfDocument1.DrawString(ConvertMinutesToHours(dblActualVacationPayHours, False), objFontb, Brushes.Black, PageRectangleF, objFormat)

                                PageRectangleF.Y = lngFontSize + 195
                                PageRectangleF.X = lngLineSpacing
                                C1PdfDocument1.DrawString("Sick Time", objFontb, Brushes.Black, PageRectangleF, objFormat)
                                PageRectangleF.X = lngLineSpacing + lngX2
                                C1PdfDocument1.DrawString(ConvertMinutesToHours(dblActualSickPayHours, False), objFontb, Brushes.Black, PageRectangleF, objFormat)

                            End If

                            'TOTALS
                            PageRectangleF.Y = lngFontSize + 210

                            ' Totals row at origin +210. The _p3 total is skipped when zero and is
                            ' printed with CStr rather than the "0.00" format used for the other
                            ' totals.
                            If decTotalPayAmt <> 0 Then
                                PageRectangleF.X = lngLineSpacing + lngX3
                                C1PdfDocument1.DrawString(CStr(decTotalPayAmt), objFontb, Brushes.Black, PageRectangleF, objFormat)
                            End If

                            PageRectangleF.Y = lngFontSize + 210
                            ' Total X positions line up with their detail columns: 205 near the
                            ' _p4 column (200), 280 near gross (275), 450 near current deductions
                            ' (445) and 530 near year-to-date deductions (520).
                            PageRectangleF.X = 205

                            C1PdfDocument1.DrawString(Format(decTotalDeductionAmt, "0.00"), objFontb, Brushes.Black, PageRectangleF, objFormat)

                            'GROSS AMT
                            PageRectangleF.X = 280
                            C1PdfDocument1.DrawString(Format(decTotalGrossAmt, "0.00"), objFontb, Brushes.Black, PageRectangleF, objFormat)

                            'CURRENT DED
                            PageRectangleF.X = 450
                            C1PdfDocument1.DrawString(Format(decTotalCurrentDedAmt, "0.00"), objFontb, Brushes.Black, PageRectangleF, objFormat)

                            'YTD DED
                            PageRectangleF.X = 530
                            C1PdfDocument1.DrawString(Format(decTotalYTDDedAmt, "0.00"), objFontb, Brushes.Black, PageRectangleF, objFormat)

                            ' Footer row at origin +220 holds the SSN tail, the piecework marker,
                            ' grid column 7 and the final figure.
                            PageRectangleF.Y = lngFontSize + 220

                            PageRectangleF.X = 100

                            'DON'T PRINT SSN IF REQUESTED
                            If blnSuppressSSN = True Then

                            Else
                                ' When blnSuppressSSN is True, nothing is drawn here. Otherwise
                                ' the stored value is passed through StringDecrypt and only its
                                ' last four characters are shown. Right returns the whole string
                                ' if it is shorter.
                                If rsEmployeeDirectDepositRow.Length Then
                                    objMainSecurityManager = New WELSANOR.MainSecurityManager
                                    strSSN = objMainSecurityManager.StringDecrypt(CStr(rsEmployeeDirectDepositRow(0).Item("fldSocialSecurityNumber") & ""), g_MSGText)
                                    C1PdfDocument1.DrawString("SSN: " & Right(strSSN, 4), objFontb, Brushes.Black, PageRectangleF, objFormat)
                                End If

                            End If

                            'PIECEWORK
                            If Not IsDBNull(rsEmployeeRow(0).Item("fldIsPVO")) Then
                                ' fldIsPVO is checked for DBNull first because CBool on a DBNull
                                ' value throws. A null flag prints no marker.
                                If CBool(rsEmployeeRow(0).Item("fldIsPVO")) Then
                                    PageRectangleF.X = 200
                                    C1PdfDocument1.DrawString("PIECEWORK", objFontb, Brushes.Black, PageRectangleF, objFormat)
                                End If
                            End If

                            PageRectangleF.X = 450
                            ' Grid column 7 is formatted to two decimals at X 450 on the footer
                            ' row.
                            C1PdfDocument1.DrawString(Format(C1FlexGrid1(intCounter, 7), "0.00"), objFontb, Brushes.Black, PageRectangleF, objFormat)

                            PageRectangleF.X = 530
                            C1PdfDocument1.DrawString(Format(decTotalGrossAmt - decTotalYTDDedAmt, "0.00"), objFontb, Brushes.Black, PageRectangleF, objFormat)

                            'ADD COMPANY CHECK
                            Select Case intRecordCount
                                ' Stubs 1 and 2 on a page push the origin down 253. For example,
                                ' origins go 10, 263, 516. After the third, the origin returns to
                                ' 10, the count clears and blnMorePages asks for a new page before
                                ' the next stub.
                                Case 1, 2
                                    lngFontSize = lngFontSize + 253

                                Case 3
                                    lngFontSize = 10
                                    intRecordCount = 0
                                    blnMorePages = True

                            End Select

                        End If

                    End If

                End If

            Next intCounter

            ' The PDF is saved only after every grid row has been processed. Any exception inside
            ' the loop skips both the save and the launch.
            C1PdfDocument1.Save(strFileName)
            StartAndWaitProcess(strFileName)

        Catch ex As Exception
            ' Errors are reported in a message box prefixed with the routine name and are not
            ' rethrown to the caller.
            MsgBox("NewPrintPayStubFormatThree: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        Finally
            ' Runs on success and on failure: the generated PDF is deleted if present, and each
            ' font that was created is disposed.
            If System.IO.File.Exists(strFileName) Then My.Computer.FileSystem.DeleteFile(strFileName)
            If objFonta IsNot Nothing Then objFonta.Dispose()
            If objFontb IsNot Nothing Then objFontb.Dispose()
            If objFontc IsNot Nothing Then objFontc.Dispose()
            If objFontd IsNot Nothing Then objFontd.Dispose()
        End Try

    End Sub

End Module
