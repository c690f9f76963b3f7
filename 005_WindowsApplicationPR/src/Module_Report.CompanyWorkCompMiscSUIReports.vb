' Builds three payroll reports from the database. The worker compensation report draws straight
' onto a C1PdfDocument. It groups pay lines by distinct work comp rate, sums each group, draws one
' body line per rate and closes with a gray rule and a bold total line. The miscellaneous
' deduction and quarterly SUI reports group their database lines by employee. They build one
' string row per employee plus a trailing total row, and hand the rows to AddReportTable on a
' C1PrintDocument. Each method opens its own MyDatabaseContext, and any exception is shown in a
' message box instead of being passed back to the caller.
Imports System.Runtime.InteropServices
Imports C1.C1Pdf

Partial Module Module_Report

    ''' <summary>
    ''' Adds one new page, then one body line for each distinct work comp rate found between the two
    ''' dates, which are parsed with CDate. Only checks of non-1099 employees with the WC flag set
    ''' are counted. When blnIncludeTipsWages is False, pay lines whose IdDescription is 5 are
    ''' excluded.
    ''' </summary>
    Friend Sub PrintAllCompanyWorkerCompensationReport(ByRef _c1pdf As C1PdfDocument, ByVal strDate1 As String, ByVal strDate2 As String, Optional strDepartment As String = "", Optional blnIncludeTipsWages As Boolean = True)

        Dim intX As Integer = 0
        Dim intY As Integer = 0
        Dim _rect As RectangleF = _c1pdf.PageRectangle
        Dim sf As New StringFormat
        Dim _linkRect As RectangleF
        ' Disposed in the Finally block, so the context is released even when drawing or a query
        ' fails.
        Dim db As New MyDatabaseContext(g_strConnectionString)

        ' Vertical offset added to 120 for each body line. It grows by 10 per rate, and once it
        ' exceeds 600 a new page is started and it goes back to 0. For example, after 61 rates it
        ' is 610, so the 62nd rate opens a page.
        Dim intCountEmp As Integer = 0
        Dim strPayRate As String = String.Empty

        'Tong gio lam
        Dim sngTotalOTHours As Decimal = 0
        ' Grand-total accumulators, fed from the per-rate values each time a rate is flushed and
        ' printed in the bold total row.
        Dim sngTotalRegHours As Single = 0
        Dim sngTotalHours As Decimal = 0

        'Tong pay
        Dim sngTotal As Decimal = 0
        Dim sngTotalTotal As Decimal = 0
        Dim sngTotalCompenPay As Decimal = 0

        'Pay
        Dim sngOT As Single = 0
        Dim sngReg As Decimal = 0

        'Hours
        Dim sngOTHours As Decimal = 0
        Dim sngRegHours As Decimal = 0
        Dim sngHours As Single = 0

        'Total
        Dim sngTotalPay As Decimal = 0

        Dim sngCompen As Decimal = 0

        Try

            _c1pdf.NewPage()

            AddTableHeaderForWorkerCompensationReport(_c1pdf, False)

            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            _linkRect = New RectangleF(intX, intY, 1000, 25)

            Dim qryEmployeeList As Object = Nothing

            ' Distinct rates over the same date, employee type and WC filters. A null rate becomes
            ' 0, so lines without a rate are reported together under rate 0. Rates are sorted
            ' ascending, so the report runs from the lowest rate up.
            Dim qryDistinctRate = (From c In db.Main_CheckRegister
                    Join p In db.PR_PayInformation On c.Id Equals p.PostID
                    Where CDate(c.CheckDate) >= CDate(strDate1) _
                            And CDate(c.CheckDate) <= CDate(strDate2) _
                                And c.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099 And c.PR_EmployeeInfo.WC
                    Select If(p.WorkCompRate Is Nothing, 0, p.WorkCompRate)).Distinct.OrderBy(Function(f) f)

            'Process child
            If qryDistinctRate.Count > 0 Then

                ' Each rate re-queries its own pay lines, matching the rate with the same
                ' null-to-0 mapping used by the distinct query.
                For Each objDistinctRate As Nullable(Of Single) In qryDistinctRate

                    If intCountEmp > 600 Then

                        _c1pdf.NewPage()
                        intCountEmp = 0

                    End If

                    'Reset value
                    sngRegHours = 0
                    sngOT = 0
                    sngTotal = 0
                    sngOTHours = 0
                    sngHours = 0
                    sngReg = 0
                    sngTotalPay = 0
                    sngCompen = 0


                    ' The rate text is kept as a string because it is both printed as a column and
                    ' parsed back with Val for the premium.
                    strPayRate = objDistinctRate.Value.ToString

                    If blnIncludeTipsWages = True Then

                        qryEmployeeList = (From payinfo In db.PR_PayInformation Where CDate(payinfo.Main_CheckRegister.CheckDate) >= CDate(strDate1) _
                                And CDate(payinfo.Main_CheckRegister.CheckDate) <= CDate(strDate2) _
                                 And If(payinfo.WorkCompRate Is Nothing, 0, payinfo.WorkCompRate).Equals(objDistinctRate.Value) _
                                 And payinfo.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099 And payinfo.Main_CheckRegister.PR_EmployeeInfo.WC _
                                Select PayType = payinfo.PayType, PayMethod = payinfo.PayMethod, RegAmount = payinfo.RegAmount, _
                                                RegHours = payinfo.RegHours, OTAmount = payinfo.OTAmount, OTHours = payinfo.OTHours, _
                                                DTAmount = payinfo.DTAmount, DTHours = payinfo.DTHours, TotalAmount = payinfo.TotalAmount)
                    Else

                        ' This projection also carries WCRate, which the loop below does not read.
                        qryEmployeeList = (From payinfo In db.PR_PayInformation Where CDate(payinfo.Main_CheckRegister.CheckDate) >= CDate(strDate1) _
                                And CDate(payinfo.Main_CheckRegister.CheckDate) <= CDate(strDate2) _
                                 And If(payinfo.WorkCompRate Is Nothing, 0, payinfo.WorkCompRate).Equals(objDistinctRate.Value) And payinfo.IdDescription <> 5 _
                                 And payinfo.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099 And payinfo.Main_CheckRegister.PR_EmployeeInfo.WC _
                                 Select PayType = payinfo.PayType, PayMethod = payinfo.PayMethod, WCRate = payinfo.WorkCompRate, RegAmount = payinfo.RegAmount, _
                                               RegHours = payinfo.RegHours, OTAmount = payinfo.OTAmount, OTHours = payinfo.OTHours, _
                                               DTAmount = payinfo.DTAmount, DTHours = payinfo.DTHours, TotalAmount = payinfo.TotalAmount)

                    End If


                    'Reg
                    If Not qryEmployeeList Is Nothing Then

                        ' qryEmployeeList is declared As Object, so this loop and the member
                        ' accesses on objEmp are late-bound and resolved at run time.
                        For Each objEmp In qryEmployeeList

                            'Pay rate
                            If strPayRate.Length = 0 Then

                                strPayRate = objDistinctRate.Value.ToString

                            ElseIf strPayRate <> objDistinctRate.Value.ToString Then

                                'Calc the pays
                                sngCompen = sngTotalPay * (Val(strPayRate)) / 100

                                sngTotalOTHours += sngOTHours
                                sngTotalRegHours += sngHours
                                sngTotalHours += sngReg
                                sngTotalTotal += sngTotalPay
                                sngTotalCompenPay += sngCompen

                                AddBodyLineForWorkerCompensationReport(_c1pdf, 120 + intCountEmp, fontReportValueSmall, "", sngOTHours.ToString("###0.00"), sngRegHours.ToString("###0.00"), sngHours.ToString("###0.00"), sngOT.ToString("###0.00"), sngReg.ToString("###0.00"), sngTotal.ToString("###0.00"), sngTotalPay.ToString("###0.00"), strPayRate, sngCompen.ToString("###0.00"))

                                'Reset value
                                sngRegHours = 0
                                sngOT = 0
                                sngTotal = 0
                                sngOTHours = 0
                                sngHours = 0
                                sngReg = 0
                                sngTotalPay = 0
                                sngCompen = 0

                                strPayRate = objDistinctRate.Value.ToString

                            End If

                            'Add to reg amount
                            sngRegHours += objEmp.RegAmount
                            'Add total hours
                            sngOT += objEmp.RegHours
                            sngTotal += objEmp.TotalAmount
                            'Calc the real reghour
                            If objEmp.RegAmount Then
                                ' For a line with overtime or a truthy PayType, the hours sum
                                ' converts overtime and double time to straight-time units. For
                                ' example, RegHours 40, OTHours 15 and DTHours 4 add 40 + 10 + 2 =
                                ' 52.
                                If objEmp.OTAmount <> 0 Or objEmp.OTHours <> 0 Or objEmp.PayType Then

                                    sngOTHours += objEmp.OTAmount
                                    sngHours += objEmp.OTHours
                                    sngReg += objEmp.DTAmount
                                    sngTotalPay += objEmp.RegHours + (objEmp.OTHours / 1.5) + (objEmp.DTHours / 2)

                                Else

                                    ' Lines with a RegAmount but no overtime or PayType add
                                    ' DTAmount to the first column and RegAmount to the wage base.
                                    sngOTHours += objEmp.DTAmount
                                    sngTotalPay += objEmp.RegAmount

                                End If

                            Else

                                'RegOnly
                                sngOTHours += objEmp.OTAmount
                                ' Lines with a zero RegAmount add OTAmount to the first column and
                                ' RegAmount to the wage base, so the wage base gains nothing from
                                ' them.
                                sngTotalPay += objEmp.RegAmount

                            End If

                        Next

                        'Calc the pays
                        sngCompen = sngTotalPay * (Val(strPayRate)) / 100

                        ' Only five of the per-rate values roll into the grand totals. RegAmount,
                        ' RegHours and TotalAmount sums are not carried, which is why the total
                        ' row leaves those columns blank.
                        sngTotalOTHours += sngOTHours
                        sngTotalRegHours += sngHours
                        sngTotalHours += sngReg
                        sngTotalTotal += sngTotalPay
                        sngTotalCompenPay += sngCompen

                        AddBodyLineForWorkerCompensationReport(_c1pdf, 120 + intCountEmp, fontReportValueSmall, "", sngOTHours.ToString("###0.00"), sngRegHours.ToString("###0.00"), sngHours.ToString("###0.00"), sngOT.ToString("###0.00"), sngReg.ToString("###0.00"), sngTotal.ToString("###0.00"), sngTotalPay.ToString("###0.00"), strPayRate, sngCompen.ToString("###0.00"))
                    End If

                    ' The offset advances even when a rate produced no pay lines.
                    intCountEmp = intCountEmp + 10

                Next

                'Add total
                _c1pdf.DrawLine(Pens.Gray, 30, 120 + intCountEmp + 10, 590, 120 + intCountEmp + 10)
                AddBodyLineForWorkerCompensationReport(_c1pdf, 125 + intCountEmp, fontReportValueSmall_Bold, "", sngTotalOTHours.ToString("###0.00"), "", sngTotalRegHours.ToString("###0.00"), "", sngTotalHours.ToString("###0.00"), "", sngTotalTotal.ToString("###0.00"), "", sngTotalCompenPay.ToString("###0.00"))

            End If

        Catch ex As Exception
            ' The exception is swallowed after the message, so the caller still gets the document
            ' with whatever was drawn before the failure.
            MsgBox("Error on PrintAllCompanyWorkerCompensationReport: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            db.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Miscellaneous deductions report (index 76). Parameters, comma-separated: start, end, employee
    ''' ID ("0" for all), sort index, the six deductions chosen (their description ids, "0" where
    ''' none), then the check state of "Display deduction description". For each employee, the
    ''' chosen miscellaneous deductions withheld on the wage checks of the dates, one column a
    ''' deduction (headed by its number in the deduction list, or with the check by its
    ''' description), and their total; with none chosen, every miscellaneous deduction.
    ''' </summary>
    Friend Sub PrintMiscDeductionReport(ByVal doc As C1.C1Preview.C1PrintDocument, ByVal strParameters As String)
        ' Appending 11 commas guarantees that indexes 0 through 10 exist even when the caller
        ' sends fewer fields. For example, "a,b" splits into 13 fields, the last 11 empty.
        Dim p() As String = (strParameters & StrDup(11, ",")).Split(","c)
        ' Both "0" and a blank field become an empty string, which disables the employee filter
        ' below.
        Dim strEmployee As String = If(p(2).Trim = "0", "", p(2).Trim)
        Dim blnDescription As Boolean = Val(p(10)) = 1
        Dim db As New MyDatabaseContext(g_strConnectionString)
        Try
            Dim datFrom As Date = CDate(p(0)), datTo As Date = CDate(p(1))
            ' Deduction ids in Id order. The position of an id in this list gives its caption
            ' number.
            Dim lstMisc = (From m In db.PR_MiscDeduction Order By m.Id Select m.IdDescription).ToList
            Dim lstChosen As New List(Of Long?)
            ' Fields 4 through 9 hold the choices. Zero or non-numeric entries and repeated ids
            ' are skipped, so each deduction gets exactly one column.
            For i As Integer = 4 To 9
                If Val(p(i)) <> 0 AndAlso Not lstChosen.Contains(CLng(Val(p(i)))) Then lstChosen.Add(CLng(Val(p(i))))
            Next
            ' With nothing chosen, every distinct miscellaneous deduction id is used, in Id order.
            If lstChosen.Count = 0 Then lstChosen = lstMisc.Distinct.ToList

            Dim captions As New List(Of String)({"Employee ID", "Employee Name"})
            For Each lngId In lstChosen
                If blnDescription Then
                    ' Concatenating "" turns a missing description into an empty header rather
                    ' than Nothing.
                    captions.Add((From d In db.PR_Descriptions Where d.Id = lngId.Value Select d.Description).FirstOrDefault & "")
                Else
                    ' IndexOf returns the first position, or -1 when the id is not in the list. An
                    ' id at position 2 is headed "Deduction 3", and an id not in the list is
                    ' headed "Deduction 0".
                    captions.Add("Deduction " & (lstMisc.IndexOf(lngId) + 1))
                End If
            Next
            captions.Add("Total")

            ' Only the date and check-type filters run in the query. The void, chosen-deduction
            ' and employee filters run in memory over the loaded list.
            Dim lines = (From d In db.PR_DeductionInformation
                         Where d.Main_CheckRegister.CheckDate >= datFrom And d.Main_CheckRegister.CheckDate <= datTo And d.Main_CheckRegister.CheckType = CheckTypeEnum.Wages
                         Select d).ToList.Where(Function(d) Not d.Main_CheckRegister.CheckVoid.GetValueOrDefault AndAlso lstChosen.Contains(d.IdDescription) AndAlso
                                                    (strEmployee.Length = 0 OrElse d.Main_CheckRegister.PR_EmployeeInfo.EmpID = strEmployee)).ToList
            Dim rows As New List(Of String())
            ' The array has one more slot than there are chosen deductions, and the extra slot
            ' holds the grand total. With three deductions, indexes 0 to 2 are per deduction and
            ' index 3 is their sum.
            Dim decTotals(lstChosen.Count) As Decimal
            ' Groups are keyed by IdEmployee and ordered by ReportSortKey with the caller's sort
            ' field. The first line of each group supplies the employee record.
            For Each emp In lines.GroupBy(Function(d) d.Main_CheckRegister.IdEmployee).OrderBy(Function(g) ReportSortKey(g.First.Main_CheckRegister.PR_EmployeeInfo, p(3)))
                Dim ee As PR_EmployeeInfo = emp.First.Main_CheckRegister.PR_EmployeeInfo
                Dim row As New List(Of String)({ee.EmpID, ee.LName & ", " & ee.FName})
                For i As Integer = 0 To lstChosen.Count - 1
                    Dim lngId As Long? = lstChosen(i)
                    ' A null amount counts as 0, and an employee without a given deduction gets 0
                    ' in that column.
                    Dim decAmount As Decimal = emp.Where(Function(d) d.IdDescription = lngId).Sum(Function(d) d.Amount.GetValueOrDefault)
                    row.Add(ReportAmount(decAmount))
                    decTotals(i) += decAmount
                    decTotals(lstChosen.Count) += decAmount
                Next
                ' Because the lines were already limited to chosen ids, this row total equals the
                ' sum of the row's deduction columns.
                row.Add(ReportAmount(emp.Sum(Function(d) d.Amount.GetValueOrDefault)))
                rows.Add(row.ToArray)
            Next
            ' Taken before the total row is appended, so the count is the number of employees.
            Dim total As New List(Of String)({"Total", rows.Count & " Employees"})
            total.AddRange(decTotals.Select(AddressOf ReportAmount))
            rows.Add(total.ToArray)
            AddReportTable(doc, captions.ToArray, rows)
        Catch ex As Exception
            MsgBox("Unable to create the document.  " & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Quarterly subject SUI wages report (index 18), from the state tab's year, quarter and state.
    ''' For each employee (not 1099) paid wages subject to the state's unemployment tax in the quarter
    ''' (the pay lines of the state's SUI code whose pay type is subject to SUI): those subject
    ''' wages, the excess over the state's SUI wage limit of the year and the taxable wages
    ''' (GetStateTaxableWagesForSUI, the limit used up by the year's earlier wages); the total last.
    ''' </summary>
    Friend Sub PrintQuarterlySubjectSUIWagesReport(ByVal doc As C1.C1Preview.C1PrintDocument, ByVal intYear As Integer, ByVal intQuarter As Integer, ByVal strState As String)
        Dim db As New MyDatabaseContext(g_strConnectionString)
        Try
            ' Quarter q starts at month 3q - 2, so quarter 3 starts in month 7. A quarter outside
            ' 1 to 4 makes the Date constructor throw, which is caught below.
            Dim datFirst As New Date(intYear, 3 * intQuarter - 2, 1)
            ' Three months on, less one day, gives the last day of the quarter.
            Dim datLast As Date = datFirst.AddMonths(3).AddDays(-1)
            Dim decLimit As Decimal = GetStateSetupInfo(intYear, strState, PR_StateSetupType._SUILimit)
            ' Pay types flagged as subject to SUI, matched against each pay line's IdDescription.
            Dim lstSUI = (From t In db.PR_PayType Where t.SUI = True Select t.IdDescription).ToList
            ' A null employee type counts as its default value, so such lines pass the 1099
            ' exclusion.
            Dim lines = ReportPayLines(db, datFirst.ToShortDateString, datLast.ToShortDateString).Where(Function(l) ReportLineChosen(l, "") AndAlso
                            l.Main_CheckRegister.PR_EmployeeInfo.EmpType.GetValueOrDefault <> PR_EmployeeType._1099 AndAlso
                            IsSameState(l.SUICode, strState) AndAlso lstSUI.Contains(l.IdDescription)).ToList
            Dim rows As New List(Of String())
            Dim decTotalSubject, decTotalTaxable As Decimal
            For Each emp In lines.GroupBy(Function(l) l.Main_CheckRegister.IdEmployee).OrderBy(Function(g) g.First.Main_CheckRegister.PR_EmployeeInfo.EmpID)
                Dim ee As PR_EmployeeInfo = emp.First.Main_CheckRegister.PR_EmployeeInfo
                ' Subject wages are the quarter's matching pay lines summed, with a null amount
                ' counting as 0.
                Dim decSubject As Decimal = emp.Sum(Function(l) l.TotalAmount.GetValueOrDefault)
                ' Taxable wages come from GetStateTaxableWagesForSUI for this employee, and excess
                ' is subject minus taxable. For example, subject 5000 and taxable 3000 give an
                ' excess of 2000.
                Dim decTaxable As Decimal = GetStateTaxableWagesForSUI(datFirst, datLast, strState, decLimit, ee.Id.ToString)
                rows.Add({ee.EmpID, ee.LName & ", " & ee.FName, ReportAmount(decSubject), ReportAmount(decSubject - decTaxable), ReportAmount(decTaxable)})
                decTotalSubject += decSubject
                decTotalTaxable += decTaxable
            Next
            ' The total row's excess is derived the same way, from the two grand totals.
            rows.Add({"Total", rows.Count & " Employees", ReportAmount(decTotalSubject), ReportAmount(decTotalSubject - decTotalTaxable), ReportAmount(decTotalTaxable)})
            ' The title text goes into the body before the table, so it prints above it.
            doc.Body.Children.Add(New C1.C1Preview.RenderText("Quarterly Subject SUI Wages - " & strState & " - Quarter " & intQuarter & ", " & intYear))
            AddReportTable(doc, {"Employee ID", "Employee Name", "SUI Subject Wages", "Excess Wages", "SUI Taxable Wages"}, rows)
        Catch ex As Exception
            MsgBox("Unable to create the document.  " & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

End Module
