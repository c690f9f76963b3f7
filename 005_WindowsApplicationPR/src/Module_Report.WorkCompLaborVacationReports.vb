' Builds three payroll reports from the same database context type. The worker's compensation
' report draws directly onto a C1PdfDocument. It lists each non-1099 employee flagged for
' compensation who has checks in the date range and groups that employee's pay lines by
' compensation rate. It then adds a totals row and lets PrintAllCompanyWorkerCompensationReport
' draw on the same document. Headers, titles and footers are added last, before the PDF is saved
' and opened. The labor contractor's report and the vacation and sick report instead fill a
' RenderTable from NewReportTable and add a title and that table to a C1PrintDocument's body,
' reading their options from a delimited parameter string whose field order the callers must
' match.
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid
Imports C1.C1Report
Imports System.Drawing.Imaging
Imports AxAcroPDFLib

Partial Module Module_Report

    Friend Sub PrintWorkerCompensationReport(ByRef _c1pdf As C1PdfDocument,
                                 ByVal strDate1 As String, ByVal strDate2 As String,
                                 Optional strDepartment As String = "",
                                 Optional blnIncludeTipsWages As Boolean = True, Optional blnPrintSSN As Boolean = True)

        Dim strTitle As String = "WORKER'S COMPENSATION REPORT"
        Dim strSubTitle As String = "For: " + strDate1 + " To: " + strDate2

        ' Clearing first means the document holds only this report, including whatever
        ' PrintAllCompanyWorkerCompensationReport adds to it later.
        _c1pdf.Clear()

        Dim iTop As Integer = 0
        Dim iLeft As Integer = 0
        Dim bAddNewPage As Boolean = True

        ' Initialize a stringFormat object 
        Dim rectText As RectangleF = _c1pdf.PageRectangle
        Dim textFormat As StringFormat = New StringFormat()

        Dim db As New MyDatabaseContext(g_strConnectionString)

        ' i is the offset below y 120 of the next row on the current page; it goes back to 0 when
        ' a new page starts.
        Dim i As Integer = 0

        Dim strEmployeeCodeName, strWCCode As String
        strWCCode = String.Empty
        strEmployeeCodeName = String.Empty

        ' Report-wide totals, added to once for each rate group as it closes and not reset
        ' anywhere in this method.
        Dim total_RegWages, totalOTWages, totalDTWages, total_WCPay, total_WCRate As Decimal
        total_RegWages = 0
        totalOTWages = 0
        totalDTWages = 0
        total_WCPay = 0
        total_WCRate = 0

        ' Accumulators for one employee at one rate; they are reset at the start of each employee
        ' and whenever the rate changes.
        Dim RegHours, RegWages,
        OTHours, OTWages, DTHours, DTWages,
        WC_pay_Rate, WC_Pay As Decimal
        RegWages = 0
        OTWages = 0
        DTWages = 0
        WC_Pay = 0
        WC_pay_Rate = 0
        RegHours = 0
        OTHours = 0
        DTHours = 0

        Try
            ' The header goes on the first page before any rows; the page break at 590 starts new
            ' pages without calling it again.
            AddTableHeaderForWorkerCompensationReport(_c1pdf, True)
            textFormat.LineAlignment = StringAlignment.Center
            textFormat.Alignment = StringAlignment.Near

            Dim rect As RectangleF = New RectangleF(iLeft, iTop, 1000, 25)
            ' Declared As Object so that either anonymous query shape below can be stored; the
            ' loop at 634 then reads r's members by late binding, so a renamed member fails only
            ' at run time.
            Dim QPayInfo As Object = Nothing

            'Print Body -----------------------------------------
            Dim QMainChecks = From p In db.Main_CheckRegister
                              Where
                                CDate(p.CheckDate) >= CDate(strDate1) _
                                And CDate(p.CheckDate) <= CDate(strDate2) _
                                And p.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099 _
                                And p.PR_EmployeeInfo.WC
                              Select New With {Key .employeeCode = p.IdEmployee, Key .employeeName = p.PR_EmployeeInfo.LName & ", " & p.PR_EmployeeInfo.FName}

            ' Distinct works on the code and name pair, which gives one row per employee however
            ' many checks they have; because the code is part of the key, two employees with the
            ' same name stay apart. Ordering by name sets the report's order.
            Dim QMainChecks_Distinct = QMainChecks.Distinct.OrderBy(Function(r) r.employeeName)

            ' Count runs its own query. With no matching employee, no rows, rule or totals are
            ' drawn, but the company section, headers and footers still are.
            If QMainChecks_Distinct.Count > 0 Then

                For Each row In QMainChecks_Distinct 'All employees
                    RegHours = 0
                    OTHours = 0
                    DTHours = 0
                    RegWages = 0
                    OTWages = 0
                    DTWages = 0
                    WC_Pay = 0
                    WC_pay_Rate = 0
                    ' The name prints only on the employee's first rate group, because 656 blanks
                    ' it after that.
                    strEmployeeCodeName = row.employeeName
                    strWCCode = String.Empty

                    ' Checked once per employee, so all rate rows of one employee land on the same
                    ' page. Past offset 600 (y 720), a new page starts again at y 120.
                    If i > 600 Then
                        _c1pdf.NewPage()
                        i = 0
                    End If

                    ' With tips included, every pay line counts; otherwise lines whose
                    ' IdDescription is 5 are left out. Both queries sort by rate so that equal
                    ' rates arrive together, which the grouping at 635 needs, and a null rate
                    ' becomes 0 in WCRate.
                    If blnIncludeTipsWages = True Then
                        QPayInfo = (From p In db.PR_PayInformation
                                    Where
                                        CDate(p.Main_CheckRegister.CheckDate) >= CDate(strDate1) _
                                        And CDate(p.Main_CheckRegister.CheckDate) <= CDate(strDate2) _
                                        And p.Main_CheckRegister.IdEmployee.Equals(row.employeeCode)
                                    Select New With {Key .PayType = p.PayType,
                                                     Key .PayMethod = p.PayMethod,
                                                     Key .WCRate = If(p.WorkCompRate Is Nothing, 0, p.WorkCompRate),
                                                     Key .RegAmount = p.RegAmount,
                                                     Key .RegHours = p.RegHours,
                                                     Key .OTAmount = p.OTAmount,
                                                     Key .OTHours = p.OTHours,
                                                     Key .DTAmount = p.DTAmount,
                                                     Key .DTHours = p.DTHours,
                                                     Key .TotalAmount = p.TotalAmount}
                                   ).OrderBy(Function(r) r.WCRate)
                    Else
                        QPayInfo = From p In db.PR_PayInformation
                                   Where
                                       CDate(p.Main_CheckRegister.CheckDate) >= CDate(strDate1) _
                                       And CDate(p.Main_CheckRegister.CheckDate) <= CDate(strDate2) _
                                       And p.Main_CheckRegister.IdEmployee.Equals(row.employeeCode) _
                                       And p.IdDescription <> 5
                                   Order By p.WorkCompRate
                                   Select New With {Key .PayType = p.PayType,
                                                    Key .PayMethod = p.PayMethod,
                                                    Key .WCRate = If(p.WorkCompRate Is Nothing, 0, p.WorkCompRate),
                                                    Key .RegAmount = p.RegAmount,
                                                    Key .RegHours = p.RegHours,
                                                    Key .OTAmount = p.OTAmount,
                                                    Key .OTHours = p.OTHours,
                                                    Key .DTAmount = p.DTAmount,
                                                    Key .DTHours = p.DTHours,
                                                    Key .TotalAmount = p.TotalAmount}
                    End If

                    If Not QPayInfo Is Nothing Then

                        ' Each pass first checks whether the rate changed, closing the previous
                        ' group, and only then adds the current line, so a line always joins the
                        ' group of its own rate.
                        For Each r In QPayInfo
                            ' The employee's first line opens the first group with its rate.
                            If strWCCode.Length = 0 Then
                                strWCCode = If(r.WCRate Is Nothing, "0", r.WCRate.ToString)
                            ElseIf strWCCode <> r.WCRate.ToString Then
                                ' Example: WC_Pay of 1,000.00 under rate "2.5" gives 1000 × 2.5 /
                                ' 100 = 25.00. Val reads the leading number of the string.
                                WC_pay_Rate = WC_Pay * Val(strWCCode) / 100
                                total_RegWages += RegWages
                                totalOTWages += OTWages
                                totalDTWages += DTWages
                                total_WCPay += WC_Pay
                                total_WCRate += WC_pay_Rate

                                ' The values go in this order: name, regular wages, regular hours,
                                ' OT wages, OT hours, DT wages, DT hours, compensation pay, rate
                                ' and rate amount, at the header's x positions.
                                AddBodyLineForWorkerCompensationReport(_c1pdf, 120 + i, fontReportValueSmall, strEmployeeCodeName, RegWages.ToString("n2"), RegHours.ToString("n2"), OTWages.ToString("n2"), OTHours.ToString("n2"), DTWages.ToString("n2"), DTHours.ToString("n2"), WC_Pay.ToString("n2"), strWCCode, WC_pay_Rate.ToString("n2"))
                                i = i + 10

                                RegHours = 0
                                OTHours = 0
                                DTHours = 0
                                RegWages = 0
                                OTWages = 0
                                DTWages = 0
                                WC_Pay = 0
                                WC_pay_Rate = 0
                                strEmployeeCodeName = ""
                                ' This is the new group's rate; the current line is added to it
                                ' just below.
                                strWCCode = r.WCRate.ToString
                            End If

                            ' Hours are added for every line, whatever its pay type.
                            RegHours += r.RegHours
                            OTHours += r.OTHours
                            DTHours += r.DTHours

                            If r.PayType Then
                                ' When any of the three amounts is set, they are kept apart by
                                ' kind.
                                If r.RegAmount <> 0 Or r.OTAmount <> 0 Or r.DTAmount Then
                                    RegWages += r.RegAmount
                                    OTWages += r.OTAmount
                                    DTWages += r.DTAmount
                                    ' Overtime and double time are brought back to straight time
                                    ' for compensation pay. For example, RegAmount 400, OTAmount
                                    ' 150 and DTAmount 100 give 400 + 100 + 50 = 550.
                                    WC_Pay += r.RegAmount + r.OTAmount / 1.5 + r.DTAmount / 2
                                Else
                                    ' A line with no split amounts counts its whole TotalAmount as
                                    ' both regular wages and compensation pay.
                                    RegWages += r.TotalAmount
                                    WC_Pay += r.TotalAmount
                                End If
                            Else
                                ' Lines whose PayType is false also count their total as regular
                                ' wages and compensation pay.
                                RegWages += r.TotalAmount
                                WC_Pay += r.TotalAmount
                            End If

                        Next

                        ' Closes the last open group, which the rate-change test does not reach.
                        ' With no pay lines, strWCCode is empty and Val gives 0, so a zero row is
                        ' drawn.
                        WC_pay_Rate = WC_Pay * Val(strWCCode) / 100
                        total_RegWages += RegWages
                        totalOTWages += OTWages
                        totalDTWages += DTWages
                        total_WCPay += WC_Pay
                        total_WCRate += WC_pay_Rate

                        ' i is not advanced here, so this row shares its y with the line drawn at
                        ' 692.
                        AddBodyLineForWorkerCompensationReport(_c1pdf, 120 + i, fontReportValueSmall, strEmployeeCodeName, RegWages.ToString("n2"), RegHours.ToString("n2"), OTWages.ToString("n2"), OTHours.ToString("n2"), DTWages.ToString("n2"), DTHours.ToString("n2"), WC_Pay.ToString("n2"), strWCCode, WC_pay_Rate.ToString("n2"))

                    End If

                    ' Draws the employee name and the last group's rate in the name and rate
                    ' columns at that same y; i then moves one row down for the next employee.
                    AddBodyLineForWorkerCompensationReport(_c1pdf, 120 + i, fontReportValueSmall, row.employeeName, "", "", "", "", "", "", "", strWCCode, "")
                    i = i + 10

                Next

                ' The rule falls 10 below the next free row. For example, i of 30 puts it at y 160
                ' and the totals at y 155.
                _c1pdf.DrawLine(Pens.Gray, 30, 120 + i + 10, 590, 120 + i + 10)

                ' Totals fill only the wage and pay columns; the hours and rate columns stay
                ' blank.
                AddBodyLineForWorkerCompensationReport(_c1pdf, 125 + i, fontReportValueSmall_Bold, "", total_RegWages.ToString("n2"), "", totalOTWages.ToString("n2"), "", totalDTWages.ToString("n2"), "", total_WCPay.ToString("n2"), "", total_WCRate.ToString("n2"))

            End If

            ' Receives the same document, dates, department and tips choice, after this section's
            ' rows and before the headers and footers.
            PrintAllCompanyWorkerCompensationReport(_c1pdf, strDate1, strDate2, strDepartment, blnIncludeTipsWages)

            'header
            AddHeaders(_c1pdf)
            ' These run after every page exists, so they can reach each page.
            AddReportTitle(_c1pdf, strTitle)
            AddReportSubTitle(_c1pdf, strSubTitle)
            AddFooters(_c1pdf)

            'display output
            Dim strFolder As String = Application.ExecutablePath.Substring(0, Application.ExecutablePath.LastIndexOf("\") + 1)
            ' The file name is fixed and sits beside the executable, so each run replaces the
            ' previous file. A Save failure while that file is open in a viewer lands in the
            ' Catch.
            Dim strFilePDF As String = strFolder + "WorkerCompensationReport.pdf"

            _c1pdf.Save(strFilePDF)
            System.Diagnostics.Process.Start(strFilePDF)

        Catch ex As Exception
            ' Any failure ends here as a message, including a date string that CDate cannot read
            ' by the current culture; the caller gets no exception.
            MsgBox("Error generating report! Please try again or call technical support:" + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The context is disposed after both success and failure, once Save and Process.Start
            ' have run or thrown.
            db.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' The labor contractor's report that PR_LaborContractorsReport opens (g_ReportIndex 85). Its
    ''' parameters are "from,thru,contractor,sort order,state": the contractor's employee number, or
    ''' nothing for all of them, and the sort order's index (0 by number, 1 by name). It lists the
    ''' checks of the dates paid to the state's 1099 contractors, each contractor's total under its
    ''' checks and the report's total at the end.
    ''' </summary>
    Friend Sub PrintLaborContractorsReport(ByRef doc As C1.C1Preview.C1PrintDocument, ByVal strParameters As String)
        Dim arrParameters As String() = strParameters.Split(","c)
        ' CDate reads the dates by the current culture. A bad date, or fewer than five fields,
        ' throws to the caller, since this method has no Catch.
        Dim datFrom As Date = CDate(arrParameters(0))
        Dim datThru As Date = CDate(arrParameters(1))
        Dim strContractor As String = arrParameters(2)
        Dim strState As String = arrParameters(4)
        ' The employee's StateCode is compared both with this code and with the raw state text.
        Dim strStateCode As String = GetStateCode(strState)
        Dim rt As C1.C1Preview.RenderTable = NewReportTable({"Contractor ID", "Name", "Business Name", "Federal ID", "Check Date", "Check No.", "Gross Pay", "Net Pay"})
        Dim intRow As Integer = 0
        Dim decGross As Decimal = 0, decNet As Decimal = 0
        Dim decTotalGross As Decimal = 0, decTotalNet As Decimal = 0

        Using db As New MyDatabaseContext(g_strConnectionString)
            ' Only the date range and CheckType 2 are sent to the database. ToList loads those
            ' checks, and the void, 1099, state and contractor tests run in memory, where a null
            ' void flag counts as not void.
            Dim checks = (From c In db.Main_CheckRegister
                          Where c.CheckDate >= datFrom.Date AndAlso c.CheckDate <= datThru.Date AndAlso c.CheckType.Equals(2)
                          Select c).ToList.Where(Function(c) Not c.CheckVoid.GetValueOrDefault AndAlso c.PR_EmployeeInfo IsNot Nothing AndAlso
                                                     c.PR_EmployeeInfo.EmpType.GetValueOrDefault = PR_EmployeeType._1099 AndAlso
                                                     (c.PR_EmployeeInfo.StateCode = strStateCode OrElse c.PR_EmployeeInfo.StateCode = strState) AndAlso
                                                     (strContractor.Length = 0 OrElse c.PR_EmployeeInfo.EmpID = strContractor))
            ' Both orders keep each contractor's checks together, which the subtotal test below
            ' depends on. In the name order, EmpID breaks ties so that two contractors with the
            ' same name are not mixed.
            If arrParameters(3) = "1" Then
                checks = checks.OrderBy(Function(c) c.PR_EmployeeInfo.LName).ThenBy(Function(c) c.PR_EmployeeInfo.FName).ThenBy(Function(c) c.PR_EmployeeInfo.EmpID).ThenBy(Function(c) c.CheckDate)
            Else
                checks = checks.OrderBy(Function(c) c.PR_EmployeeInfo.EmpID).ThenBy(Function(c) c.CheckDate)
            End If

            ' Materialized into a list so the loop can look at the next check by index.
            Dim lstChecks = checks.ToList
            For i As Integer = 0 To lstChecks.Count - 1
                Dim objCheck As Main_CheckRegister = lstChecks(i)
                Dim objContractor As PR_EmployeeInfo = objCheck.PR_EmployeeInfo
                ' The check's gross is the sum of its pay lines.
                Dim decCheckGross As Decimal = objCheck.PR_PayInformation.Where(Function(p) p.PayType.GetValueOrDefault).Sum(Function(p) p.TotalAmount.GetValueOrDefault)
                ' intRow is raised before each write, so the first check lands in row 1. Only pay
                ' lines whose PayType is true count toward the gross above, with a null amount
                ' read as 0.
                intRow += 1
                rt.Cells(intRow, 0).Text = objContractor.EmpID
                rt.Cells(intRow, 1).Text = objContractor.LName & ", " & objContractor.FName
                ' Concatenating with an empty string turns a Nothing value into empty cell text.
                rt.Cells(intRow, 2).Text = objContractor.BusinessName & ""
                rt.Cells(intRow, 3).Text = objContractor.FederalID & ""
                rt.Cells(intRow, 4).Text = CDate(objCheck.CheckDate).ToShortDateString
                rt.Cells(intRow, 5).Text = objCheck.CheckNumber & ""
                rt.Cells(intRow, 6).Text = FormatNumber(decCheckGross, 2)
                rt.Cells(intRow, 7).Text = FormatNumber(objCheck.CheckTotalAmount.GetValueOrDefault, 2)
                decGross += decCheckGross
                decNet += objCheck.CheckTotalAmount.GetValueOrDefault
                ' The contractor's total follows its last check.
                If i = lstChecks.Count - 1 OrElse lstChecks(i + 1).IdEmployee <> objCheck.IdEmployee Then
                    ' Example: a contractor with checks grossing 500 and 300 gets a total row of
                    ' 800. decGross and decNet then go back to 0 for the next contractor, while
                    ' the report totals keep the amounts.
                    intRow += 1
                    rt.Cells(intRow, 1).Text = "Total " & objContractor.EmpID
                    rt.Cells(intRow, 6).Text = FormatNumber(decGross, 2)
                    rt.Cells(intRow, 7).Text = FormatNumber(decNet, 2)
                    rt.Rows(intRow).Style.FontBold = True
                    decTotalGross += decGross
                    decTotalNet += decNet
                    decGross = 0
                    decNet = 0
                End If
            Next
        End Using

        ' With no checks, the table holds only this row, showing 0.00 in both columns.
        intRow += 1
        rt.Cells(intRow, 0).Text = "Report Total"
        rt.Cells(intRow, 6).Text = FormatNumber(decTotalGross, 2)
        rt.Cells(intRow, 7).Text = FormatNumber(decTotalNet, 2)
        rt.Rows(intRow).Style.FontBold = True
        ' The title goes into the body before the table.
        doc.Body.Children.Add(New C1.C1Preview.RenderText("Labor Contractor's Report - " & strState))
        doc.Body.Children.Add(rt)
    End Sub

    ''' <summary>
    ''' The vacation and sick report that PR_VacationAndSickReport opens
    ''' (enumReportDescriptions.VacationSickReport). Its parameters are six tab-separated fields:
    ''' the report date, the employee number (empty for all), the output format's index (0 detail,
    ''' 1 summary), the sort order's index (0 by number, 1 by name), and the check states of
    ''' Employee Status and Display Departments, which add those columns. For each employee it shows
    ''' the hours earned as PR_VacationAndSickUpdate keeps them (Value1 of the employee's vacation
    ''' and sick rows), the hours of vacation pay and sick pay paid from the first of the year
    ''' through the report date, and what is left; the detail adds those pay lines under each
    ''' employee.
    ''' </summary>
    Friend Sub PrintVacationAndSickReport(ByRef doc As C1.C1Preview.C1PrintDocument, ByVal strParameters As String)
        ' CDate reads the report date by the current culture; a bad date, or fewer than six
        ' fields, throws to the caller.
        Dim arrParameters As String() = strParameters.Split(vbTab)
        Dim datReport As Date = CDate(arrParameters(0))
        Dim datYearStart As New Date(datReport.Year, 1, 1)
        Dim strEmployee As String = arrParameters(1)
        ' Any value other than "1" chooses the detail layout.
        Dim blnDetail As Boolean = arrParameters(2) <> "1"
        Dim blnStatus As Boolean = arrParameters(4) = "1"
        Dim blnDepartment As Boolean = arrParameters(5) = "1"
        ' The pay descriptions of vacation pay and sick pay.
        Const lngVacationPay As Long = 2
        Const lngSickPay As Long = 3
        Dim intRow As Integer = 0

        Dim lstCaptions As New List(Of String)({"Employee ID", "Name"})
        If blnStatus Then lstCaptions.Add("Status")
        If blnDepartment Then lstCaptions.Add("Department")
        ' intFirst is the column of Vacation Earned: 2 with no optional columns, 3 with one, 4
        ' with both. The six hours columns follow whatever optional columns are on.
        Dim intFirst As Integer = lstCaptions.Count
        lstCaptions.AddRange({"Vacation Earned", "Vacation Used", "Vacation Available", "Sick Earned", "Sick Used", "Sick Available"})
        Dim rt As C1.C1Preview.RenderTable = NewReportTable(lstCaptions)

        Using db As New MyDatabaseContext(g_strConnectionString)
            ' Every employee is loaded and filtered in memory; an empty employee number keeps them
            ' all, whether active or terminated.
            Dim employees = db.PR_EmployeeInfo.ToList.Where(Function(e) strEmployee.Length = 0 OrElse e.EmpID = strEmployee)
            If arrParameters(3) = "1" Then
                employees = employees.OrderBy(Function(e) e.LName).ThenBy(Function(e) e.FName)
            Else
                employees = employees.OrderBy(Function(e) e.EmpID)
            End If
            For Each objEmployee In employees.ToList
                Dim lngID As Long = objEmployee.Id
                Dim lstBalances = (From v In db.PR_VacationAndSick Where v.EmpID = lngID Select v).ToList
                ' Rows with VacationTime true count as vacation; false or null count as sick.
                Dim intVacEarned As Integer = lstBalances.Where(Function(v) v.VacationTime.GetValueOrDefault).Sum(Function(v) v.Value1.GetValueOrDefault)
                Dim intSickEarned As Integer = lstBalances.Where(Function(v) Not v.VacationTime.GetValueOrDefault).Sum(Function(v) v.Value1.GetValueOrDefault)
                ' The vacation and sick pay lines of the employee's checks of the year up to the date.
                Dim lstUsed = (From p In db.PR_PayInformation
                               Where p.Main_CheckRegister.IdEmployee = lngID AndAlso p.Main_CheckRegister.CheckDate >= datYearStart AndAlso
                                     p.Main_CheckRegister.CheckDate <= datReport.Date AndAlso p.Main_CheckRegister.CheckType.Equals(2) AndAlso
                                     (p.IdDescription = lngVacationPay OrElse p.IdDescription = lngSickPay)
                               Select p).ToList.Where(Function(p) Not p.Main_CheckRegister.CheckVoid.GetValueOrDefault).OrderBy(Function(p) p.Main_CheckRegister.CheckDate).ToList
                ' Used hours are the RegHours of the filtered lines, with a null read as 0. Void
                ' checks are dropped in memory, and the lines are ordered by check date for the
                ' detail rows.
                Dim intVacUsed As Integer = lstUsed.Where(Function(p) p.IdDescription = lngVacationPay).Sum(Function(p) p.RegHours.GetValueOrDefault)
                Dim intSickUsed As Integer = lstUsed.Where(Function(p) p.IdDescription = lngSickPay).Sum(Function(p) p.RegHours.GetValueOrDefault)

                intRow += 1
                rt.Cells(intRow, 0).Text = objEmployee.EmpID
                rt.Cells(intRow, 1).Text = objEmployee.LName & ", " & objEmployee.FName
                ' c is the next free column after Name; it moves right only for the optional
                ' columns that are on, ending at intFirst.
                Dim c As Integer = 2
                If blnStatus Then
                    ' A null termination date shows the employee as Active.
                    rt.Cells(intRow, c).Text = If(objEmployee.DateOfTermination Is Nothing, "Active", "Terminated " & CDate(objEmployee.DateOfTermination).ToShortDateString)
                    c += 1
                End If
                If blnDepartment Then
                    Dim lngDept As Long = objEmployee.DeptID.GetValueOrDefault
                    ' One lookup per employee. A null DeptID becomes 0, and when no department
                    ' matches, FirstOrDefault gives Nothing, which & "" turns into an empty cell.
                    rt.Cells(intRow, c).Text = (From d In db.Main_Departments Where d.Id = lngDept Select d.DepartmentName).FirstOrDefault & ""
                End If
                rt.Cells(intRow, intFirst).Text = ConvertMinutesToHours(intVacEarned)
                rt.Cells(intRow, intFirst + 1).Text = ConvertMinutesToHours(intVacUsed)
                ' Available is earned minus used, and it goes below zero when more hours were paid
                ' than earned.
                rt.Cells(intRow, intFirst + 2).Text = ConvertMinutesToHours(intVacEarned - intVacUsed)
                rt.Cells(intRow, intFirst + 3).Text = ConvertMinutesToHours(intSickEarned)
                rt.Cells(intRow, intFirst + 4).Text = ConvertMinutesToHours(intSickUsed)
                rt.Cells(intRow, intFirst + 5).Text = ConvertMinutesToHours(intSickEarned - intSickUsed)
                ' In detail, the employee row is bold so it stands apart from its pay lines; in
                ' summary, no row is bold.
                rt.Rows(intRow).Style.FontBold = blnDetail

                If blnDetail Then
                    ' Each pay line's hours stand under the used column of its kind.
                    For Each objPay In lstUsed
                        intRow += 1
                        rt.Cells(intRow, 1).Text = CDate(objPay.Main_CheckRegister.CheckDate).ToShortDateString & " Check " & objPay.Main_CheckRegister.CheckNumber
                        ' Vacation lines go under intFirst + 1 and sick lines under intFirst + 4;
                        ' with intFirst 2, these are columns 3 and 6.
                        rt.Cells(intRow, intFirst + If(objPay.IdDescription = lngVacationPay, 1, 4)).Text = ConvertMinutesToHours(objPay.RegHours.GetValueOrDefault)
                    Next
                End If
            Next
        End Using

        ' The title names the report date and the chosen layout, and it goes in ahead of the
        ' table.
        doc.Body.Children.Add(New C1.C1Preview.RenderText("Vacation and Sick Report as of " & datReport.ToShortDateString & If(blnDetail, " - Detail", " - Summary")))
        doc.Body.Children.Add(rt)
    End Sub

End Module
