' Builds the payroll journal into a C1PrintDocument. PrintPayrollJournal reads the screen's
' parameters and loads employees, departments, non-void wage checks, and their pay lines and
' deductions in one read-only database pass. It filters and sorts those checks and writes one
' table row per check, followed by a totals row. It can then add a department wage summary, a
' federal liability-versus-deposits table, and a state section whose layout is picked by the
' state's code. The state subs fill the RenderTable they are given and read deposits from a
' Hashtable the main sub fills by index, and most of their totals are parsed back from cells
' written above them, so their rows must be written top down.
Imports C1.C1Preview
Imports C1.C1Preview.RenderStyle
Imports System.Data.SqlClient

Partial Module Module_PayrollJournal

    ''' <summary>
    ''' Writes California's section. As called from PrintPayrollJournal, dblSAUXRate is the state's
    ''' first auxiliary rate (shown as ETT), dblSOtherRate is its second, and dblSOtherSubjectWages
    ''' is the state's other subject wages. Row 2 is the second rate applied to those other wages,
    ''' and row 3 adds it to the withholding. Most later amounts are parsed back from the formatted
    ''' cell text, so each total adds the rounded two-decimal values the reader sees.
    ''' </summary>
    Friend Sub JournalReportStateWithholding_CA(ByRef subjtable3 As C1.C1Preview.RenderTable, ByVal htTaxDepositAmounts As Hashtable, ByVal intYear As Integer, ByVal datDate1 As Date, ByVal datDate2 As Date, ByVal strState As String, ByVal dblStateWithholdingAmount As Decimal, ByVal dblSAUXRate As Decimal, ByVal dblSOtherSubjectWages As Decimal, ByVal dblSUIRate As Decimal, ByVal dblSUISubjectWages As Decimal, ByVal dblSOtherRate As Decimal)

        'California state specific components in report
        subjtable3.Cells(0, 0).Text = $"{strState} " & "Withholding"
        subjtable3.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Near
        subjtable3.Cells(0, 2).Text = "Amount"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Far

        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray
        ' Row 1 is the state withholding summed from the listed checks' deductions; the rows below
        ' it build on this value.
        subjtable3.Cells(1, 0).Text = "CA SDI/UI Withholding"
        subjtable3.Cells(1, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        subjtable3.Cells(2, 0).Text = $"CA SDI/UI Employer Contributions {dblSOtherRate}% on "
        ' Example: 12,345.67 other subject wages at 3.4 give 41,975.278 / 100 = 419.75278, shown
        ' as 419.75, and that rounded text is what row 3 parses.
        subjtable3.Cells(2, 2).Text = FormatNumber((dblSOtherSubjectWages * dblSOtherRate) / 100, 2).ToString
        subjtable3.Cells(3, 0).Text = "Total Withholding"
        subjtable3.Rows(3).Style.FontBold = True
        ' Double.Parse of the current culture accepts the group separators that FormatNumber
        ' writes, so "1,234.56" reads back as 1234.56.
        subjtable3.Cells(3, 2).Text = FormatNumber(Convert.ToDouble(dblStateWithholdingAmount) + Double.Parse(subjtable3.Cells(2, 2).Text), 2).ToString
        subjtable3.Cells(4, 0).Text = "CA SDI/UI Withholding Remitted"
        ' The remitted amount is the deposit stored under the TaxAccountProperty.State_Withholding
        ' key; FormatNumber shows it with two decimals.
        subjtable3.Cells(4, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.State_Withholding), 2)
        subjtable3.Cells(5, 0).Text = "CA SDI/UI Withholding Due"
        ' Due is total withholding less remitted, and it is negative when more was deposited than
        ' withheld.
        subjtable3.Cells(5, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(3, 2).Text) - Double.Parse(subjtable3.Cells(4, 2).Text), 2).ToString
        subjtable3.Rows(5).Style.FontBold = True

        subjtable3.Cells(6, 0).Text = $"CA SDI/UI Employer Contributions"

        subjtable3.Cells(7, 0).Text = $"SUI Company Contribution Rate {dblSUIRate}% on "
        ' SUI and ETT are both figured on the SUI subject wages, which the caller limits to the
        ' state's wage base.
        subjtable3.Cells(7, 2).Text = FormatNumber(Decimal.Divide(dblSUISubjectWages * dblSUIRate, 100), 2).ToString
        subjtable3.Cells(8, 0).Text = $"ETT Company Contribution Rate {dblSAUXRate}% on "
        subjtable3.Cells(8, 2).Text = FormatNumber(Decimal.Divide(dblSUISubjectWages * dblSAUXRate, 100), 2).ToString
        subjtable3.Cells(9, 0).Text = "Total Employer Contributions"
        subjtable3.Cells(9, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(7, 2).Text) + Double.Parse(subjtable3.Cells(8, 2).Text), 2).ToString
        subjtable3.Rows(9).Style.FontBold = True

        ' Entry 9 selects between two layouts. PrintPayrollJournal stores 0 there, so from that
        ' caller the first branch is taken and the table ends at row 12.
        If htTaxDepositAmounts(9) = 0 Then

            subjtable3.Cells(10, 0).Text = $"Company Contributions Paid"
            ' Contributions paid adds two deposit entries: the Unemployment_Compensation key and
            ' entry 5, which the caller fills with the other employment tax deposits.
            subjtable3.Cells(10, 2).Text = FormatNumber((htTaxDepositAmounts(TaxAccountProperty.Unemployment_Compensation) + htTaxDepositAmounts(5)), 2)
            subjtable3.Cells(11, 0).Text = $"Company Contributions Due"
            subjtable3.Cells(11, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(9, 2).Text) - Double.Parse(subjtable3.Cells(10, 2).Text), 2).ToString
            subjtable3.Rows(11).Style.FontBold = True
            subjtable3.Cells(12, 0).Text = $"Total Due To Employment Development {strState}"
            ' Total due to the state is withholding due (row 5) plus contributions due (row 11).
            subjtable3.Cells(12, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(5, 2).Text) + Double.Parse(subjtable3.Cells(11, 2).Text), 2).ToString
            subjtable3.Rows(12).Style.FontBold = True
        Else

            subjtable3.Cells(10, 0).Text = $"Company Contributions Paid"
            subjtable3.Cells(10, 2).Text = FormatNumber((htTaxDepositAmounts(TaxAccountProperty.Unemployment_Compensation) + htTaxDepositAmounts(5)), 2)
            subjtable3.Cells(11, 0).Text = $"Company Contributions Due"
            subjtable3.Cells(11, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(9, 2).Text) - Double.Parse(subjtable3.Cells(10, 2).Text), 2).ToString
            subjtable3.Rows(11).Style.FontBold = True
            subjtable3.Cells(12, 0).Text = $"ETT Company Contribution"
            ' In this layout row 12 holds the amount in entry 9, and row 13 subtracts it from the
            ' sum of rows 5 and 11.
            subjtable3.Cells(12, 2).Text = FormatNumber(htTaxDepositAmounts(9), 2)
            subjtable3.Cells(13, 0).Text = $"Total Due To Employment Development {strState}"
            subjtable3.Cells(13, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(5, 2).Text) + Double.Parse(subjtable3.Cells(11, 2).Text) - Double.Parse(subjtable3.Cells(12, 2).Text), 2).ToString
            subjtable3.Rows(13).Style.FontBold = True
        End If

    End Sub

    ''' <summary>
    ''' Writes Hawaii's section. dblStateOtherAmount is the state's other tax withheld, shown as
    ''' nonresident withholding and added to the withholding in row 3. The ETT row uses the caller's
    ''' first auxiliary rate on the SUI wages. Unlike California, contributions paid take only the
    ''' unemployment deposit.
    ''' </summary>
    Friend Sub JournalReportStateWithholding_HI(ByRef subjtable3 As C1.C1Preview.RenderTable, ByVal htTaxDepositAmounts As Hashtable, ByVal intYear As Integer, ByVal datDate1 As Date, ByVal datDate2 As Date, ByVal strState As String, ByVal dblStateWithholdingAmount As Decimal, ByVal dblStateOtherAmount As Decimal, ByVal dblSAUXRate As Decimal, ByVal dblSUIRate As Decimal, ByVal dblSUISubjectWages As Decimal, ByVal dblSOtherRate As Decimal)

        'Hawaii state specific components in report
        subjtable3.Cells(0, 0).Text = $"{strState} " & "Withholding"
        subjtable3.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Near
        subjtable3.Cells(0, 2).Text = "Amount"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Far

        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray
        subjtable3.Cells(1, 0).Text = "Hawaii Withholding"
        subjtable3.Cells(1, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        subjtable3.Cells(2, 0).Text = "Hawaii Nonresident Withholding"
        subjtable3.Cells(2, 2).Text = FormatNumber(dblStateOtherAmount, 2).ToString
        subjtable3.Cells(3, 0).Text = "Total Withholding Due Quarterly"
        subjtable3.Rows(3).Style.FontBold = True
        ' Row 3 adds the withholding parameter to the parsed, rounded text of row 2.
        subjtable3.Cells(3, 2).Text = FormatNumber(Convert.ToDouble(dblStateWithholdingAmount) + Double.Parse(subjtable3.Cells(2, 2).Text), 2).ToString

        subjtable3.Cells(4, 0).Text = "Hawaii Withholding Remitted"
        subjtable3.Cells(4, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.State_Withholding), 2)
        subjtable3.Cells(5, 0).Text = "Hawaii Withholding Due"
        ' Withholding due is row 3 less the remitted deposit in row 4.
        subjtable3.Cells(5, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(3, 2).Text) - Double.Parse(subjtable3.Cells(4, 2).Text), 2).ToString
        subjtable3.Rows(5).Style.FontBold = True

        subjtable3.Cells(6, 0).Text = $"Hawaii Employer Contributions"
        subjtable3.Cells(7, 0).Text = $"SUI Company Contribution Rate {dblSUIRate}% on "
        subjtable3.Cells(7, 2).Text = FormatNumber(Decimal.Divide(dblSUISubjectWages * dblSUIRate, 100), 2).ToString
        subjtable3.Cells(8, 0).Text = $"ETT Company Contribution Rate {dblSAUXRate}% on "
        ' Example: 20,000.00 SUI wages at 0.01 give 200.00 / 100 = 2.00.
        subjtable3.Cells(8, 2).Text = FormatNumber(Decimal.Divide(dblSUISubjectWages * dblSAUXRate, 100), 2).ToString
        subjtable3.Cells(9, 0).Text = "Total Employer UI/ETT Contributions"
        subjtable3.Cells(9, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(7, 2).Text) + Double.Parse(subjtable3.Cells(8, 2).Text), 2).ToString
        subjtable3.Rows(9).Style.FontBold = True

        subjtable3.Cells(10, 0).Text = $"Company Contributions Paid"
        ' Only the Unemployment_Compensation deposit counts as paid here, so a deposit recorded
        ' under other employment tax does not reduce the amount due.
        subjtable3.Cells(10, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.Unemployment_Compensation), 2)
        subjtable3.Cells(11, 0).Text = $"Company Contributions Due"
        subjtable3.Cells(11, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(9, 2).Text) - Double.Parse(subjtable3.Cells(10, 2).Text), 2).ToString
        subjtable3.Rows(11).Style.FontBold = True

        subjtable3.Cells(12, 0).Text = $"Total Due To Employment Development {strState}"
        ' Total due is withholding due (row 5) plus contributions due (row 11).
        subjtable3.Cells(12, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(5, 2).Text) + Double.Parse(subjtable3.Cells(11, 2).Text), 2).ToString
        subjtable3.Rows(12).Style.FontBold = True

    End Sub

    ''' <summary>
    ''' Writes New Jersey's section. As called from PrintPayrollJournal, dblSAUXRate1 and
    ''' dblSAUXRate2 are the first and second auxiliary rates (shown as FLI and WFD), and
    ''' dblSOtherRate is the third. The SUI, FLI and WFD rows use the SUI subject wages, while the
    ''' other rate uses the state's other subject wages. The employer total in row 10 sums all four
    ''' rounded row values.
    ''' </summary>
    Friend Sub JournalReportStateWithholding_NJ(ByRef subjtable3 As C1.C1Preview.RenderTable, ByVal htTaxDepositAmounts As Hashtable, ByVal intYear As Integer, ByVal datDate1 As Date, ByVal datDate2 As Date, ByVal strState As String, ByVal dblStateWithholdingAmount As Decimal, ByVal dblSOtherRate As Decimal, ByVal dblSOtherSubjectWages As Decimal, ByVal dblSUIRate As Decimal, ByVal dblSUISubjectWages As Decimal, ByVal dblSAUXRate1 As Decimal, ByVal dblSAUXRate2 As Decimal)

        'New Jersey state specific components in report
        subjtable3.Cells(0, 0).Text = $"{strState} " & "Withholding"
        subjtable3.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Near

        subjtable3.Cells(0, 2).Text = "Amount"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Far

        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray

        subjtable3.Cells(1, 0).Text = "NJ Net Withholding"
        subjtable3.Cells(1, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        subjtable3.Cells(2, 0).Text = "NJ Total Withholding"
        subjtable3.Rows(2).Style.FontBold = True
        ' New Jersey adds nothing to the withholding, so rows 1 and 2 show the same value, and row
        ' 4 is figured from row 2.
        subjtable3.Cells(2, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        subjtable3.Cells(3, 0).Text = "NJ SWT Withholding Remitted"
        subjtable3.Cells(3, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.State_Withholding), 2)
        subjtable3.Cells(4, 0).Text = "NJ SWT Withholding Due"
        subjtable3.Cells(4, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(2, 2).Text) - Double.Parse(subjtable3.Cells(3, 2).Text), 2).ToString
        subjtable3.Rows(4).Style.FontBold = True

        subjtable3.Cells(5, 0).Text = $"NJ Employer Contributions"
        subjtable3.Cells(6, 0).Text = $"SUI Company Contribution Rate {dblSUIRate}% on "
        subjtable3.Cells(6, 2).Text = FormatNumber(Decimal.Divide(dblSUISubjectWages * dblSUIRate, 100), 2).ToString
        subjtable3.Cells(7, 0).Text = $"FLI Company Contribution Rate {dblSAUXRate1}% on "
        subjtable3.Cells(7, 2).Text = FormatNumber(Decimal.Divide(dblSUISubjectWages * dblSAUXRate1, 100), 2).ToString
        subjtable3.Cells(8, 0).Text = $"WFD Company Contribution Rate {dblSAUXRate2}% on "
        subjtable3.Cells(8, 2).Text = FormatNumber(Decimal.Divide(dblSUISubjectWages * dblSAUXRate2, 100), 2).ToString
        subjtable3.Cells(9, 0).Text = $" Other Contributions Rate {dblSOtherRate}% on "
        ' This is the only employer row based on the other subject wages. Example: 50,000.00 at
        ' 0.425 give 212.50.
        subjtable3.Cells(9, 2).Text = FormatNumber(Decimal.Divide(dblSOtherSubjectWages * dblSOtherRate, 100), 2).ToString
        subjtable3.Cells(10, 0).Text = "Total Employer Contributions"
        ' The total parses rows 6 to 9, so it equals the sum of the four amounts as shown, each
        ' rounded to cents.
        subjtable3.Cells(10, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(6, 2).Text) + Double.Parse(subjtable3.Cells(7, 2).Text) + Double.Parse(subjtable3.Cells(8, 2).Text) + Double.Parse(subjtable3.Cells(9, 2).Text), 2).ToString
        subjtable3.Rows(10).Style.FontBold = True

        subjtable3.Cells(11, 0).Text = $"Company Contributions Paid"
        ' Only the Unemployment_Compensation deposit is counted as paid against all four employer
        ' contributions.
        subjtable3.Cells(11, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.Unemployment_Compensation), 2)
        subjtable3.Cells(12, 0).Text = $"Company Contributions Due"
        subjtable3.Cells(12, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(10, 2).Text) - Double.Parse(subjtable3.Cells(11, 2).Text), 2).ToString
        subjtable3.Rows(12).Style.FontBold = True

        subjtable3.Cells(13, 0).Text = $"Total Due To Employment Development {strState}"
        ' Total due is withholding due (row 4) plus contributions due (row 12).
        subjtable3.Cells(13, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(4, 2).Text) + Double.Parse(subjtable3.Cells(12, 2).Text), 2).ToString
        subjtable3.Rows(13).Style.FontBold = True

    End Sub

    ''' <summary>
    ''' The payroll journal (report 8, and 96 when the journal screen's "Immediate Print" is
    ''' checked), drawn into the viewer's document from the screen's parameters in their order: 0
    ''' and 1 the check dates, 2 the employee number ("0" every employee), 3 the state ("-1" none), 4
    ''' the sort order (0 employee number, 1 employee name), 5 the department id ("0" every
    ''' department), then the screen's check boxes: 6 Show Department, 7 Immediate Print, 8 Show
    ''' Difference, 9 Show State/Provinces, 10 Show State/Prov Summary, 11 Show Departments, 12
    ''' Show Department Summaries, 13 Show Hours in Balance. Each payroll check of the dates that is
    ''' not void is one line (employee, date, number, wages, federal withholding, social security,
    ''' Medicare, state and local taxes, other deductions, net pay) with the totals under the
    ''' lines; Show Departments groups the lines under their department. Show Department Summaries
    ''' adds each department's wages, Show Difference the federal taxes less their deposits, and the
    ''' state summary the chosen state's section with its deposits, rates and subject wages.
    ''' </summary>
    Friend Sub PrintPayrollJournal(ByVal doc As C1PrintDocument, ByVal p() As String)
        ' CDate parses the dates with the current culture. p(4) and p(5) go through Val, so text
        ' that is not numeric reads as 0: sort by employee number, and every department.
        Dim datDate1 As Date = CDate(p(0))
        Dim datDate2 As Date = CDate(p(1))
        Dim strEmployee As String = p(2)
        ' An empty strState turns off the state filter below and also skips the state summary at
        ' the end.
        Dim strState As String = If(p(3) = "-1", "", p(3))
        Dim intSort As Integer = CInt(Val(p(4)))
        Dim lngDepartment As Long = CLng(Val(p(5)))
        ' p(7) (Immediate Print) is not read here. CBool throws if one of these entries is text it
        ' cannot turn into a Boolean.
        Dim blnDepartment As Boolean = CBool(p(6)), blnDifference As Boolean = CBool(p(8)), blnStates As Boolean = CBool(p(9))
        Dim blnStateSummary As Boolean = CBool(p(10)), blnDepartments As Boolean = CBool(p(11)), blnDepartmentSummary As Boolean = CBool(p(12))
        Dim blnHours As Boolean = CBool(p(13))

        Dim employees As Dictionary(Of Long, PR_EmployeeInfo), departments As Dictionary(Of Long, String), checks As List(Of Main_CheckRegister)
        Dim payLines As ILookup(Of Long, PR_PayInformation), deductions As ILookup(Of Long, PR_DeductionInformation)
        ' Every query is listed in memory before the context is disposed. Later lookups work only
        ' on these copies, and tracking is off because nothing is saved.
        Using db As New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False
            employees = db.PR_EmployeeInfo.ToDictionary(Function(e) e.Id)
            departments = db.Main_Departments.ToDictionary(Function(d) d.Id, Function(d) d.DepartmentName & "")
            ' A null CheckVoid counts as not void. Both date ends are inclusive, compared with
            ' CheckDate as stored.
            checks = (From c In db.Main_CheckRegister
                      Where c.CheckType = CheckTypeEnum.Wages And Not c.CheckVoid.GetValueOrDefault And c.CheckDate >= datDate1 And c.CheckDate <= datDate2
                      Select c).ToList
            ' Pay lines and deductions are keyed by PostID, and a missing PostID becomes key 0.
            ' They are not filtered on void, but they are read only through the Ids of the listed
            ' checks, so lines of void checks never show.
            payLines = (From l In db.PR_PayInformation
                        Where l.Main_CheckRegister.CheckType = CheckTypeEnum.Wages And l.Main_CheckRegister.CheckDate >= datDate1 And l.Main_CheckRegister.CheckDate <= datDate2
                        Select l).ToList.ToLookup(Function(l) l.PostID.GetValueOrDefault)
            deductions = (From d In db.PR_DeductionInformation
                          Where d.Main_CheckRegister.CheckType = CheckTypeEnum.Wages And d.Main_CheckRegister.CheckDate >= datDate1 And d.Main_CheckRegister.CheckDate <= datDate2
                          Select d).ToList.ToLookup(Function(d) d.PostID.GetValueOrDefault)
        End Using

        ' The checks of the chosen employee, state (the employee's or a pay line's) and department.
        Dim rows As New List(Of Object())
        For Each c In checks
            Dim emp As PR_EmployeeInfo = Nothing
            ' A check whose employee is not in PR_EmployeeInfo is dropped. It appears in no row,
            ' total, department summary or state sum.
            If Not employees.TryGetValue(c.IdEmployee.GetValueOrDefault, emp) Then Continue For
            ' An ILookup returns an empty sequence for an absent key, so a check with no pay lines
            ' still lists, with zero wages and hours.
            Dim lines = payLines(c.Id).ToList
            ' The employee filter compares the text of EmpID with p(2) exactly.
            If strEmployee <> "0" AndAlso emp.EmpID <> strEmployee Then Continue For
            ' A check passes the state filter if the employee's home state or any of its pay
            ' lines' states matches.
            If strState <> "" AndAlso Not IsSameState(emp.StateCode, strState) AndAlso Not lines.Any(Function(l) IsSameState(l.StateCode, strState)) Then Continue For
            ' A department filter needs at least one pay line posted to that department; the
            ' check's other lines still count in full.
            If lngDepartment <> 0 AndAlso Not lines.Any(Function(l) l.DeptID.GetValueOrDefault = lngDepartment) Then Continue For
            ' The label lists each known department of the check's lines once. Lines whose DeptID
            ' is null or unknown add nothing, so it is "" when no line has a known department.
            ' Example: lines in "Shop", "Shop", "Office" give "Shop" and "Office" joined by ", ".
            Dim strDepartment As String = String.Join(", ", lines.Where(Function(l) l.DeptID.HasValue AndAlso departments.ContainsKey(l.DeptID.Value)).Select(Function(l) departments(l.DeptID.Value)).Distinct)
            ' Row layout: 0 the check, 1 the employee, 2 the pay lines, 3 the deductions, 4 the
            ' department label. The loops below and the state summary cast by these positions.
            rows.Add({c, emp, lines, deductions(c.Id).ToList, strDepartment})
        Next
        ' The department label is the first key only under Show Departments, so each group's rows
        ' are contiguous for the header logic below. A check spanning two departments sorts under
        ' their joined label as its own group.
        Dim sorted = rows.OrderBy(Function(r) If(blnDepartments, CStr(r(4)), ""))
        If intSort = 1 Then
            ' Name sort is last name, then first name, joined as "LName FName"; number sort
            ' compares EmpID as text.
            sorted = sorted.ThenBy(Function(r) DirectCast(r(1), PR_EmployeeInfo).LName & " " & DirectCast(r(1), PR_EmployeeInfo).FName)
        Else
            sorted = sorted.ThenBy(Function(r) DirectCast(r(1), PR_EmployeeInfo).EmpID)
        End If
        ' Ties break on check date, then check Id, so an employee's checks print in date order.
        sorted = sorted.ThenBy(Function(r) DirectCast(r(0), Main_CheckRegister).CheckDate).ThenBy(Function(r) DirectCast(r(0), Main_CheckRegister).Id)

        ' The columns: the optional ones only when their box is checked.
        Dim captions As New List(Of String)({"Emp No", "Employee", "Check Date", "Check No"})
        If blnDepartment Then captions.Add("Department")
        If blnStates Then captions.Add("State")
        If blnHours Then captions.Add("Hours")
        captions.AddRange({"Gross Wages", "Federal W/H", "Social Security", "Medicare", "State/Local Taxes", "Deductions", "Net Pay"})
        Dim rt As RenderTable = NewReportTable(captions)
        ' A fixed-width font keeps the digits of the money columns lined up.
        rt.CellStyle.Font = New Font("Consolas", 7)

        ' Totals: 0 hours (minutes), 1 gross, 2 federal withholding, 3 social security, 4 Medicare,
        ' 5 state and local taxes, 6 other deductions, 7 net.
        Dim totals(7) As Decimal
        ' Keyed by department name, holding [0] minutes and [1] gross wages. Being sorted, the
        ' summary prints in name order; lines with no known department go under "None".
        Dim departmentWages As New SortedDictionary(Of String, Decimal())
        ' Data starts at row 1; row 0 is left for the captions.
        Dim intRow As Integer = 1
        Dim strGroup As String = Nothing
        For Each r In sorted
            Dim c = DirectCast(r(0), Main_CheckRegister), emp = DirectCast(r(1), PR_EmployeeInfo)
            Dim lines = DirectCast(r(2), List(Of PR_PayInformation)), deds = DirectCast(r(3), List(Of PR_DeductionInformation))
            ' A header row is written only when the sorted label changes from the previous row's
            ' label.
            If blnDepartments AndAlso strGroup <> CStr(r(4)) Then
                strGroup = CStr(r(4))
                rt.Cells(intRow, 0).Text = "Department: " & If(strGroup = "", "None", strGroup)
                rt.Rows(intRow).Style.FontBold = True
                intRow += 1
            End If
            ' Same layout as totals, for this one check.
            Dim amounts(7) As Decimal
            For Each l In lines
                ' A true PayType marks an earnings line, which adds hours and wages to the check
                ' and to its department's wage summary.
                If l.PayType.GetValueOrDefault Then
                    ' Regular, overtime and double-time are summed as minutes and only turned into
                    ' hours for display.
                    Dim intMinutes As Integer = l.RegHours.GetValueOrDefault + l.OTHours.GetValueOrDefault + l.DTHours.GetValueOrDefault
                    amounts(0) += intMinutes
                    amounts(1) += l.TotalAmount.GetValueOrDefault
                    Dim strName As String = If(l.DeptID.HasValue AndAlso departments.ContainsKey(l.DeptID.Value), departments(l.DeptID.Value), "None")
                    ' The first line of a department creates its two-slot array of [minutes,
                    ' wages].
                    If Not departmentWages.ContainsKey(strName) Then departmentWages(strName) = New Decimal(1) {}
                    departmentWages(strName)(0) += intMinutes
                    departmentWages(strName)(1) += l.TotalAmount.GetValueOrDefault
                Else
                    ' A pre-tax deduction's line.
                    amounts(6) += Math.Abs(l.TotalAmount.GetValueOrDefault)
                End If
            Next
            For Each d In deds
                ' Absolute values are used, so a deduction counts as positive whatever sign it is
                ' stored with.
                Dim decAmount As Decimal = Math.Abs(d.Amount.GetValueOrDefault)
                ' The deduction's kind picks its column: federal, social security, Medicare, state
                ' and local taxes, or other deductions.
                Select Case d.IdDescription.GetValueOrDefault
                    Case PR_DeductionDefault._FederalWT : amounts(2) += decAmount
                    Case PR_DeductionDefault._SocialSecurity : amounts(3) += decAmount
                    Case PR_DeductionDefault._Medicare : amounts(4) += decAmount
                    Case PR_DeductionDefault._StateWT, PR_DeductionDefault._StateOther, PR_DeductionDefault._Local, PR_DeductionDefault._LocalOther : amounts(5) += decAmount
                    Case PR_DeductionDefault._FICA, PR_DeductionDefault._FUTA
                        ' The employer's FICA and FUTA are not taken from the employee's pay.
                    Case Else : amounts(6) += decAmount
                End Select
            Next
            ' Net pay is the check's own total, not gross less the other columns, so the columns
            ' of a row need not add up to it.
            amounts(7) = c.CheckTotalAmount.GetValueOrDefault
            ' Appending "" turns a null EmpID or CheckNumber into an empty cell.
            Dim cells As New List(Of String)({emp.EmpID & "", emp.LName & ", " & emp.FName, CDate(c.CheckDate).ToShortDateString, c.CheckNumber & ""})
            If blnDepartment Then cells.Add(CStr(r(4)))
            If blnStates Then cells.Add(emp.StateCode & "")
            ' Hours shown are minutes / 60; for example, 450 minutes shows as 7.50.
            If blnHours Then cells.Add(FormatNumber(amounts(0) / 60, 2))
            For i As Integer = 1 To 7
                cells.Add(FormatNumber(amounts(i), 2))
            Next
            ' The cells are written in caption order, so the optional columns line up with their
            ' headers.
            For i As Integer = 0 To cells.Count - 1
                rt.Cells(intRow, i).Text = cells(i)
            Next
            ' Every slot, minutes included, is added to the report totals.
            For i As Integer = 0 To 7
                totals(i) += amounts(i)
            Next
            intRow += 1
        Next
        rt.Cells(intRow, 0).Text = "Total"
        ' The count is of all listed checks.
        rt.Cells(intRow, 1).Text = rows.Count & " Checks"
        ' intCol is the Gross Wages column. With Department and Hours both checked there are 13
        ' captions, so intCol is 6, Hours is column 5, and Net Pay is column 12.
        Dim intCol As Integer = captions.Count - 7
        If blnHours Then rt.Cells(intRow, intCol - 1).Text = FormatNumber(totals(0) / 60, 2)
        For i As Integer = 1 To 7
            rt.Cells(intRow, intCol + i - 1).Text = FormatNumber(totals(i), 2)
        Next
        rt.Rows(intRow).Style.FontBold = True
        rt.Cols(1).Width = "1.1in"
        rt.Cols(2).Width = "0.75in"
        doc.Body.Children.Add(rt)
        ' A blank quarter-unit spacer separates this table from the next section.
        doc.Body.Children.Add(New RenderEmpty("0.25"))

        If blnDepartmentSummary Then
            Dim rtDepartments As New RenderTable
            rtDepartments.Cells(0, 0).Text = "Department Summary"
            ' Without Show Hours in Balance the hours header is left blank and no hours are
            ' written below it.
            rtDepartments.Cells(0, 1).Text = If(blnHours, "Hours", "")
            rtDepartments.Cells(0, 2).Text = "Gross Wages"
            rtDepartments.Rows(0).Style.FontBold = True
            rtDepartments.Rows(0).Style.BackColor = Color.LightGray
            intRow = 1
            ' Only earnings lines fed departmentWages, so deductions never appear in this summary.
            For Each item In departmentWages
                rtDepartments.Cells(intRow, 0).Text = item.Key
                If blnHours Then rtDepartments.Cells(intRow, 1).Text = FormatNumber(item.Value(0) / 60, 2)
                rtDepartments.Cells(intRow, 2).Text = FormatNumber(item.Value(1), 2)
                intRow += 1
            Next
            rtDepartments.Cols(0).Width = "4.5in"
            doc.Body.Children.Add(rtDepartments)
            doc.Body.Children.Add(New RenderEmpty("0.25"))
        End If

        ' The deposits of the dates' quarters: 0 federal, 1 FUTA, 2 social security and Medicare, 3
        ' state withholding (with the combined state electronic deposits), 4 state unemployment, 5
        ' other employment tax, 6 local, 7 other local, 8 agricultural. The electronic deposits
        ' count in 3 already, so 9 (California's separate line for them) stays 0.
        Dim intYear As Integer = datDate2.Year
        ' Integer keys 0 to 8 follow the order of kinds, and entry 9 is set separately below. The
        ' state sections read this table by these indexes.
        Dim htTaxDepositAmounts As New Hashtable
        Dim kinds() As PR_Subject = {PR_Subject.All, PR_Subject.FUTA, PR_Subject.FICA, PR_Subject.State_Withholding, PR_Subject.State_Unemployment,
                                     PR_Subject.Other_Employment_Tax, PR_Subject.State_Local, PR_Subject.State_OtherLocal, PR_Subject.Agricultural_Tax}
        For i As Integer = 0 To kinds.Length - 1
            ' Each kind's deposits are fetched for the date range and filtered by strState, which
            ' is "" when no state was chosen.
            htTaxDepositAmounts(i) = GetTaxesDepositPaid(intYear, datDate1, datDate2, kinds(i), strState)
        Next
        htTaxDepositAmounts(9) = 0D

        If blnDifference Then
            ' The employer pays social security and Medicare equal to the employee's share.
            Dim rtFederal As New RenderTable
            ' Example: federal withholding 1,000.00, social security 620.00 and Medicare 145.00
            ' give 1,000.00 + 2 × 765.00 = 2,530.00.
            Dim decLiability As Decimal = totals(2) + 2 * (totals(3) + totals(4))
            ' Deposits are entries 0 and 2: federal and FICA.
            Dim decDeposits As Decimal = CDec(htTaxDepositAmounts(0)) + CDec(htTaxDepositAmounts(2))
            rtFederal.Cells(0, 0).Text = "Federal Taxes" : rtFederal.Cells(0, 2).Text = "Amount"
            rtFederal.Rows(0).Style.FontBold = True
            rtFederal.Rows(0).Style.BackColor = Color.LightGray
            rtFederal.Cells(1, 0).Text = "Federal Withholding" : rtFederal.Cells(1, 2).Text = FormatNumber(totals(2), 2)
            rtFederal.Cells(2, 0).Text = "Social Security and Medicare Withheld" : rtFederal.Cells(2, 2).Text = FormatNumber(totals(3) + totals(4), 2)
            rtFederal.Cells(3, 0).Text = "Employer Social Security and Medicare" : rtFederal.Cells(3, 2).Text = FormatNumber(totals(3) + totals(4), 2)
            rtFederal.Cells(4, 0).Text = "Total Federal Liability" : rtFederal.Cells(4, 2).Text = FormatNumber(decLiability, 2)
            rtFederal.Cells(5, 0).Text = "Federal Deposits" : rtFederal.Cells(5, 2).Text = FormatNumber(decDeposits, 2)
            ' The amount due is negative when deposits exceed the liability.
            rtFederal.Cells(6, 0).Text = "Federal Due" : rtFederal.Cells(6, 2).Text = FormatNumber(decLiability - decDeposits, 2)
            rtFederal.Rows(6).Style.FontBold = True
            rtFederal.Cols(0).Width = "4.5in"
            doc.Body.Children.Add(rtFederal)
            doc.Body.Children.Add(New RenderEmpty("0.25"))
        End If

        If blnStateSummary AndAlso strState <> "" Then
            ' The state's taxes withheld on the listed checks, its rates of the year and its wages
            ' subject to unemployment tax (up to the state's limit) and to its other tax.
            Dim decStateWithholding As Decimal = 0, decStateOther As Decimal = 0, decLocal As Decimal = 0
            For Each r In rows
                ' The deduction's own StateCode is used; when it is null, the employee's home
                ' state is used instead.
                For Each d As PR_DeductionInformation In DirectCast(r(3), List(Of PR_DeductionInformation))
                    If Not IsSameState(If(d.StateCode, DirectCast(r(1), PR_EmployeeInfo).StateCode), strState) Then Continue For
                    Select Case d.IdDescription.GetValueOrDefault
                        ' Only the three state kinds are summed; every other deduction kind is
                        ' ignored here.
                        Case PR_DeductionDefault._StateWT : decStateWithholding += Math.Abs(d.Amount.GetValueOrDefault)
                        Case PR_DeductionDefault._StateOther : decStateOther += Math.Abs(d.Amount.GetValueOrDefault)
                        Case PR_DeductionDefault._Local, PR_DeductionDefault._LocalOther : decLocal += Math.Abs(d.Amount.GetValueOrDefault)
                    End Select
                Next
            Next
            ' The four rates start at zero, so a rate the next call does not give stays as no tax.
            Dim decSUIRate As Decimal = 0, decSAUXRate1 As Decimal = 0, decSAUXRate2 As Decimal = 0, decSAUXRate3 As Decimal = 0
            GetStateRatesInformation(intYear, strState, decSUIRate, decSAUXRate1, decSAUXRate2, decSAUXRate3)
            Dim htWages As New Hashtable
            ' The SUI wage limit of the state and year is passed in so the SUI wages are limited
            ' to it. The resulting table is then read at entries 6 (SUI wages) and 5 (other
            ' wages), and CDec gives 0 for an absent entry.
            GetPayrollSubjestWagesNew(datDate1, datDate2, 0D, GetMaxLimitInformation(enumTypeMaxWages.SUI, intYear.ToString, strState), htWages, strState, 0, True)
            Dim decSUIWages As Decimal = CDec(htWages(6)), decOtherWages As Decimal = CDec(htWages(5))

            Dim t As New RenderTable
            Dim ht As Hashtable = htTaxDepositAmounts
            ' The state's code picks the section. The argument lists differ by state, so which
            ' auxiliary rate a section shows depends on this call: California gets rates 1 and 2,
            ' New Jersey gets rate 3 as its other rate, and Mississippi gets no deposit table.
            Select Case GetStateCode(strState).ToUpper
                Case "CA" : JournalReportStateWithholding_CA(t, ht, intYear, datDate1, datDate2, strState, decStateWithholding, decSAUXRate1, decOtherWages, decSUIRate, decSUIWages, decSAUXRate2)
                Case "HI" : JournalReportStateWithholding_HI(t, ht, intYear, datDate1, datDate2, strState, decStateWithholding, decStateOther, decSAUXRate1, decSUIRate, decSUIWages, decSAUXRate2)
                Case "NJ" : JournalReportStateWithholding_NJ(t, ht, intYear, datDate1, datDate2, strState, decStateWithholding, decSAUXRate3, decOtherWages, decSUIRate, decSUIWages, decSAUXRate1, decSAUXRate2)
                Case "RI" : JournalReportStateWithholding_RI(t, ht, intYear, datDate1, datDate2, strState, decStateWithholding, decSAUXRate1, decOtherWages, decSUIRate, decSUIWages, decSAUXRate2)
                Case "OR" : JournalReportStateWithholding_OR(t, ht, intYear, datDate1, datDate2, strState, decStateWithholding, decSUIRate, decSUIWages, decSAUXRate1, decStateOther, decLocal)
                Case "OH" : JournalReportStateWithholding_OH(t, ht, intYear, datDate1, datDate2, strState, decStateWithholding, decStateOther, decSUIRate, decSUIWages)
                Case "SC" : JournalReportStateWithholding_SC(t, ht, intYear, datDate1, datDate2, strState, decStateWithholding, decSUIRate, decSUIWages, decSAUXRate1)
                Case "KY" : JournalReportStateWithholding_KY(t, ht, intYear, datDate1, datDate2, strState, decStateWithholding, decSUIRate, decSUIWages, decSAUXRate1)
                Case "ME" : JournalReportStateWithholding_ME(t, ht, intYear, datDate1, datDate2, strState, decStateWithholding, decSUIRate, decSUIWages, decSAUXRate1)
                Case "MS" : JournalReportStateWithholding_MS(t, intYear, datDate1, datDate2, strState, decStateWithholding, decSUIRate, decSUIWages, decSAUXRate1)
                Case "MA" : JournalReportStateWithholding_MA(t, ht, intYear, datDate1, datDate2, strState, decStateWithholding, decSAUXRate1, decOtherWages, decSUIRate, decSUIWages, decSAUXRate2)
                Case "NM" : JournalReportStateWithholding_NM(t, ht, intYear, datDate1, datDate2, strState, decStateWithholding, decSUIRate, decSUIWages, decSAUXRate1)
                Case "NY" : JournalReportStateWithholding_NY(t, ht, intYear, datDate1, datDate2, strState, decStateWithholding, decSUIRate, decSUIWages, decSAUXRate1)
                Case "MT" : JournalReportStateWithholding_MT(t, ht, intYear, datDate1, datDate2, strState, decStateWithholding, decSUIRate, decSUIWages, decSAUXRate1)
                Case "GA" : JournalReportStateWithholding_GA(t, ht, intYear, datDate1, datDate2, strState, decStateWithholding, decSUIRate, decSUIWages, decSAUXRate1)
                Case "AK" : JournalReportStateWithholding_AK(t, ht, intYear, datDate1, datDate2, strState, decStateWithholding, decSUIRate, decSUIWages, decSAUXRate1)
                Case "AL" : JournalReportStateWithholding_AL(t, ht, intYear, datDate1, datDate2, strState, decStateWithholding, decSUIRate, decSUIWages, decSAUXRate1)
                Case "PA" : JournalReportStateWithholding_PA(t, ht, intYear, datDate1, datDate2, strState, decStateWithholding, decSUIRate, decSUIWages, decSAUXRate1, decOtherWages)
                Case "MN" : JournalReportStateWithholding_MN(t, ht, intYear, datDate1, datDate2, strState, decStateWithholding, decSUIRate, decSUIWages, decSAUXRate1)
                Case "DC" : JournalReportStateWithholding_DC(t, ht, intYear, datDate1, datDate2, strState, decStateWithholding, decSUIRate, decSUIWages, decSAUXRate1)
                ' Washington's section gets the state's other tax withheld in place of the
                ' withholding.
                Case "WA" : JournalReportStateWithholding_WA(t, ht, intYear, datDate1, datDate2, strState, decStateOther, decSUIRate, decSUIWages, decSAUXRate1)
                Case "FL", "NV", "SD", "TN", "TX", "WY", "NH"
                    ' The states without an income tax of their own.
                    JournalReportState_SUI_Only(t, ht, intYear, datDate1, datDate2, strState, decSUIRate, decSUIWages)
                Case "ND", "DE", "VT"
                    ' The states whose unemployment surcharge the one-rate section names.
                    JournalReportState_SUI_With_One_Rate(t, ht, intYear, datDate1, datDate2, strState, decSUIRate, decSUIWages, decSAUXRate1)
                Case "CO", "IL", "NC"
                    ' The states whose rates include two extra unemployment rates.
                    JournalReportStateWithholding_SUI_With_Two_Rates(t, ht, intYear, datDate1, datDate2, strState, decStateWithholding, decSUIRate, decSUIWages, decSAUXRate1, decSAUXRate2)
                ' Any other state gets the standard section, with only the withholding, SUI rate
                ' and SUI wages.
                Case Else : JournalReportStateWithholding_STD(t, ht, intYear, datDate1, datDate2, strState, decStateWithholding, decSUIRate, decSUIWages)
            End Select
            ' Column 0 is widened so the long labels of the state sections fit on one line.
            t.Cols(0).Width = "5.5in"
            doc.Body.Children.Add(t)
        End If
    End Sub

End Module
