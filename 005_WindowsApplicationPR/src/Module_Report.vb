' Builds the payroll reports in two ways. PrintNewEmployeeReport draws a list of new hires onto a
' C1PdfDocument at fixed coordinates. After the body is finished, it stamps headers, title,
' subtitle and footers on every existing page, saves the PDF beside the executable and opens it.
' The other Print*Report routines load wage-check pay lines with ReportPayLines (or the checks
' directly), filter them with ReportLineChosen and IsSameState, and group them by employee or by
' check. They turn the sums into string rows ending in a totals row, and AddReportTable places
' those rows in a C1PrintDocument table from NewReportTable or in a screen's grid. Each report
' opens its own database context and shows a message box for any exception raised inside its Try
' block instead of passing it on.
Imports System.Drawing
Imports System.Drawing.Printing
Imports C1.Win.C1FlexGrid
Imports System.IO
Imports C1.C1Pdf
Imports C1.C1Pdf.Text
Imports System.Drawing.Drawing2D
Imports C1.Win.C1Command
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports System.Linq

Partial Module Module_Report

    ''' <summary>
    ''' Fonts shared by the PDF drawing helpers below. The table reports do not use them;
    ''' NewReportTable sets its own Consolas font on the table.
    ''' </summary>
    Friend fontReportTitle_Bold As New Font("Arial Unicode MS", 12, FontStyle.Bold)
    Friend fontSubReportTitle As New Font("Arial Unicode MS", 10)
    Friend fontReportLabel_Italic As New Font("Arial Unicode MS", 10, FontStyle.Italic)
    Friend fontReportLabel As New Font("Arial Unicode MS", 10)
    Friend fontReportLabelSmall_Bold As New Font("Arial Unicode MS", 8, FontStyle.Bold)
    Friend fontReportValue As New Font("Arial Unicode MS", 10)
    Friend fontReportValueSmall As New Font("Arial Unicode MS", 7)
    Friend fontReportValueSmall_Bold As New Font("Arial Unicode MS", 7, FontStyle.Bold)

#Region "Reporting Functions"

    ''' <summary>
    ''' Must run after the whole body is drawn, because it only visits pages that already exist. The
    ''' footer goes at a fixed Y of 750 on each page, with the preparer's name centred and the
    ''' current time right-aligned.
    ''' </summary>
    Private Sub AddFooters(ByRef _c1pdf As C1PdfDocument)
        Dim i As Integer
        Dim sf As New StringFormat
        Dim strFooters As String = GetPreparerInfo()

        ' The loop bound is the last page index, so a document with no pages gives -1 and the loop
        ' does not run.
        Dim r As RectangleF, iPageCount As Integer = _c1pdf.Pages.Count - 1
        For i = 0 To iPageCount
            ' Selecting the page first makes each following DrawString land on page i rather than
            ' on the page drawn last.
            _c1pdf.CurrentPage = i
            sf.Alignment = StringAlignment.Center
            r = _c1pdf.PageRectangle
            r.Y = 750
            ' A 612-wide band centres the preparer line about X + 306 from the page rectangle's
            ' left edge.
            r.Width = 612
            _c1pdf.DrawString("Person who Prepared Report:  " & strFooters, fontReportValueSmall, Brushes.Gray, r, sf)

            sf.Alignment = StringAlignment.Far
            ' Narrowing the same band to 570 makes the Far-aligned timestamp end 42 points short
            ' of the centred band's right edge.
            r.Width = 570
            ' Now is read on every pass, so pages of a long run can show slightly different times.
            ' The "f" pattern is the current culture's full date with short time.
            _c1pdf.DrawString(Now.ToString("f"), fontReportValueSmall, Brushes.Gray, r, sf)

        Next
    End Sub
    ''' <summary>
    ''' Page numbering needs the final page count, so this must be called only once every body page
    ''' exists. For example, with three pages, index 0 prints "Page 1 of 3".
    ''' </summary>
    Private Sub AddHeaders(ByRef _c1pdf As C1PdfDocument)
        Dim ii, iPageCount As Integer
        Dim sf As New StringFormat
        Dim strTitle As String
        Dim r As RectangleF

        iPageCount = _c1pdf.Pages.Count - 1
        For ii = 0 To iPageCount
            _c1pdf.CurrentPage = ii

            '---set the header's alignment and positioning
            r = _c1pdf.PageRectangle

            sf.Alignment = StringAlignment.Center
            ' The header sits 20 points below the page top, well above the title at +50 and the
            ' subtitle at +65.
            r.Y = r.Top + 20
            r.Width = 612
            _c1pdf.DrawString(g_strMyCompanyName & " - " & g_strMyCompanyID & " Company ID", fontReportValueSmall, Brushes.Gray, r, sf)

            strTitle = String.Format("Page {0} of {1}", ii + 1, _c1pdf.Pages.Count)
            sf.Alignment = StringAlignment.Far
            r.Width = 570
            _c1pdf.DrawString(strTitle, fontReportValueSmall, Brushes.Gray, r, sf)

        Next
    End Sub
    ''' <summary>
    ''' Draws the same title on every page, 50 points below the top and 30 in from the left. Callers
    ''' run it after the body so that pages added later also get it.
    ''' </summary>
    Private Sub AddReportTitle(ByRef _c1pdf As C1PdfDocument, ByVal strReportTitle As String)
        Dim sf As New StringFormat
        Dim iPageCount As Integer, i As Integer
        Dim r As RectangleF

        sf.Alignment = StringAlignment.Near
        iPageCount = _c1pdf.Pages.Count - 1

        For i = 0 To iPageCount
            _c1pdf.CurrentPage = i
            r = _c1pdf.PageRectangle
            r.Y = r.Top + 50
            r.X = r.Left + 30
            _c1pdf.DrawString(strReportTitle, fontReportTitle_Bold, Brushes.Black, r, sf)
        Next
    End Sub
    ''' <summary>
    ''' The subtitle sits 15 points under the title (+65 against +50). Body content in
    ''' PrintNewEmployeeReport starts at Y 100 so that it stays below both.
    ''' </summary>
    Private Sub AddReportSubTitle(ByRef _c1pdf As C1PdfDocument, ByVal strReportSubTitle As String)
        Dim sf As New StringFormat
        Dim iPageCount As Integer, i As Integer
        Dim r As RectangleF

        sf.Alignment = StringAlignment.Near
        iPageCount = _c1pdf.Pages.Count - 1

        For i = 0 To iPageCount
            _c1pdf.CurrentPage = i
            r = _c1pdf.PageRectangle
            r.Y = r.Top + 65
            r.X = r.Left + 30
            _c1pdf.DrawString(strReportSubTitle, fontSubReportTitle, Brushes.Black, r, sf)
        Next
    End Sub
#End Region


    ''' <summary>
    ''' Lists the employees hired between the two dates in the given state, either as passed or as
    ''' its code from GetStateCode, sorted by last name. Pages break by a running vertical offset,
    ''' and the company block and column captions are redrawn at the top of each page.
    ''' </summary>
    Friend Sub PrintNewEmployeeReport(ByRef _c1pdf As C1PdfDocument, _
                                                    ByVal strDate1 As String, _
                                                    ByVal strDate2 As String, _
                                                    Optional ByVal strState As String = "", _
                                                    Optional ByVal blnPrintDateOfBirth As Boolean = False)
        Dim strTitle As String = "NEW Employees Report"
        Dim strSubTitle As String = "Hired from " & strDate1 & " to " & strDate2
        Dim strFileName As String
        Dim iX, iY As Integer

        ' Clears the caller's document so that content from an earlier report does not carry over
        ' into this one.
        _c1pdf.Clear()
        Dim blnFirst As Boolean = True
        Dim rect1 As RectangleF = _c1pdf.PageRectangle
        Dim sf As New StringFormat
        Dim db As New MyDatabaseContext(g_strConnectionString)
        Dim iRowHeigth As Integer = 0

        Try
            ' RetrieveCompanyInfomation fills htCompany, which is read below by the keys 0 through
            ' 8. Entries must exist under those keys, or the drawn values come out empty.
            Dim htCompany As New Hashtable, cls As New WELSANOR.MainSecurityManager
            RetrieveCompanyInfomation(htCompany)

            ' The _SWTID form of the state's ID is what the header prints under "State ID".
            Dim qCurrentState = GetStateID(strState, PR_StateIDType._SWTID)
            Dim strCode As String = GetStateCode(strState)

            ' A deferred query. Count, the For Each and the per-page count in the header each
            ' evaluate it again.
            Dim qPrint = From P In db.PR_EmployeeInfo _
                        Where (P.StateCode.Equals(strState) Or P.StateCode.Equals(strCode)) _
                        And P.DateHired >= strDate1 And P.DateHired <= strDate2 _
                        Order By P.LName Select P

            ' With no matching employees, only the end marker and the per-page decorations are
            ' drawn.
            If qPrint.Count > 0 Then
                For Each ee In qPrint
                    ' Checked before drawing, so each page takes 12 employees. Offsets run 0, 40,
                    ' … 440; after the 12th the offset is 480, which is over 450, and the 13th
                    ' starts a new page at offset 0.
                    If iRowHeigth > 450 Then
                        _c1pdf.NewPage()
                        blnFirst = True
                        iRowHeigth = 0
                    End If

                    ' True for the first row on each page, so the company block and captions
                    ' appear once per page.
                    If blnFirst Then
                        '---Report Column Header
                        sf.LineAlignment = StringAlignment.Center
                        sf.Alignment = StringAlignment.Near

                        ' Each text band is 1000 wide and 25 high with centred line alignment.
                        ' Bands 10 points apart therefore overlap and give 10-point line spacing.
                        rect1 = New RectangleF(iX, iY, 1000, 25)
                        rect1.Y = iY + 100
                        rect1.X = iX + 40
                        _c1pdf.DrawString("Company ID: ", fontReportLabel, Brushes.Black, rect1, sf)
                        rect1.X = iX + 350
                        _c1pdf.DrawString("State ID: ", fontReportLabel, Brushes.Black, rect1, sf)

                        '---Report Column Data
                        rect1.Y = iY + 110 : rect1.X = iX + 40
                        _c1pdf.DrawString(htCompany.Item(0), fontReportValue, Brushes.Black, rect1, sf)
                        rect1.X = iX + 350
                        _c1pdf.DrawString(qCurrentState, fontReportValue, Brushes.Black, rect1, sf)

                        rect1.X = iX + 40
                        rect1.Y = iY + 120
                        _c1pdf.DrawString(htCompany.Item(1), fontReportValue, Brushes.Black, rect1, sf)
                        rect1.Y = iY + 130
                        _c1pdf.DrawString(htCompany.Item(2), fontReportValue, Brushes.Black, rect1, sf)
                        rect1.Y = iY + 140
                        _c1pdf.DrawString(htCompany.Item(3), fontReportValue, Brushes.Black, rect1, sf)
                        rect1.Y = iY + 150
                        _c1pdf.DrawString(htCompany.Item(4), fontReportValue, Brushes.Black, rect1, sf)
                        rect1.Y = iY + 160
                        ' Entries 5, 6 and 7 share one line, written as "a, b c".
                        _c1pdf.DrawString(htCompany.Item(5) + ", " + htCompany.Item(6) + " " + htCompany.Item(7), fontReportValue, Brushes.Black, rect1, sf)
                        rect1.Y = iY + 170
                        _c1pdf.DrawString(htCompany.Item(8), fontReportValue, Brushes.Black, rect1, sf)

                        rect1.Y = iY + 180
                        rect1.X = iX + 350
                        ' The total of all matching employees, not the number on this page.
                        _c1pdf.DrawString("No. Employees Hired: " & qPrint.Count.ToString(), fontReportLabel, Brushes.Black, rect1, sf)

                        rect1.Y = iY + 200
                        rect1.X = iX + 40
                        _c1pdf.DrawString("Name", fontReportLabel, Brushes.Black, rect1, sf)
                        rect1.X = iX + 250
                        _c1pdf.DrawString("SSN", fontReportLabel, Brushes.Black, rect1, sf)
                        rect1.X = iX + 400
                        _c1pdf.DrawString("Date Hired", fontReportLabel, Brushes.Black, rect1, sf)
                        If blnPrintDateOfBirth Then
                            rect1.X = iX + 500
                            _c1pdf.DrawString("Date Of Birth", fontReportLabel, Brushes.Black, rect1, sf)
                        End If
                        blnFirst = False
                    End If

                    ' The employee's first line sits 15 points under the captions at Y 200, moved
                    ' down by the offset of the rows already on this page.
                    rect1.Y = iY + 215 + iRowHeigth : rect1.X = iX + 40
                    _c1pdf.DrawString(ee.FName & " " & ee.MInitial & " " & ee.LName, fontReportValue, Brushes.Black, rect1, sf)
                    rect1.X = iX + 250
                    ' The stored SSN is passed through cls.StringDecrypt with g_MSGText before
                    ' printing.
                    _c1pdf.DrawString(cls.StringDecrypt(ee.SSN, g_MSGText), fontReportValue, Brushes.Black, rect1, sf)
                    rect1.X = iX + 400
                    _c1pdf.DrawString(ee.DateHired, fontReportValue, Brushes.Black, rect1, sf)
                    If blnPrintDateOfBirth Then
                        rect1.X = iX + 500
                        ' A missing date of birth leaves the cell blank; the row is still printed.
                        If Not IsNothing(ee.DateOfBirth) Then
                            _c1pdf.DrawString(ee.DateOfBirth, fontReportValue, Brushes.Black, rect1, sf)
                        End If
                    End If

                    rect1.Y = iY + 225 + iRowHeigth : rect1.X = iX + 40
                    ' Appending "" turns a Nothing Address2 into an empty string, so Len works.
                    ' The second address part is added after a comma only when it has text.
                    If Len(ee.Main_AddressInfo.Address2 & "") > 0 Then
                        _c1pdf.DrawString(ee.Main_AddressInfo.Address1 & ", " & ee.Main_AddressInfo.Address2, fontReportValue, Brushes.Black, rect1, sf)
                    Else
                        _c1pdf.DrawString(ee.Main_AddressInfo.Address1 & "", fontReportValue, Brushes.Black, rect1, sf)
                    End If

                    rect1.Y = iY + 235 + iRowHeigth : rect1.X = iX + 40
                    ' The city/state/zip line is skipped entirely when City is Nothing.
                    If Not IsNothing(ee.Main_AddressInfo.City) Then
                        _c1pdf.DrawString(ee.Main_AddressInfo.City & " " & ee.Main_AddressInfo.State & " " & ee.Main_AddressInfo.Zip, fontReportValue, Brushes.Black, rect1, sf)
                    End If

                    ' Each employee takes three 10-point lines (215, 225, 235) plus a gap, 40
                    ' points in all.
                    iRowHeigth += 40

                Next
            End If

            ' Drawn on whichever page is current after the loop, which is the last page, near its
            ' bottom.
            rect1.Y = iY + 720 : rect1.X = iX + 40
            _c1pdf.DrawString("******* END OF REPORT *******", fontReportValue, Brushes.Black, rect1, sf)

            ' Page decorations go on only after the body is complete, so every page, including
            ' those added by NewPage, gets them and the page count is final.
            AddHeaders(_c1pdf)
            AddReportTitle(_c1pdf, strTitle)
            AddReportSubTitle(_c1pdf, strSubTitle)
            AddFooters(_c1pdf)
            'Save the  document       
            Dim path As String = Application.ExecutablePath.Substring(0, Application.ExecutablePath.LastIndexOf("\") + 1)
            strFileName = path & "ELVABEX_Current_State_NEW_Employees_Report.pdf"
            ' The file name is fixed, so each run writes over the previous report. The saved file
            ' is then opened with the system's default handler for PDF files.
            _c1pdf.Save(strFileName)
            System.Diagnostics.Process.Start(strFileName)

        Catch ex As Exception
            MsgBox("Unable to create the document.  " & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub


#Region "Reports the viewer lays out from the checks (401K, Simple IRA, tips credit, summary, earnings)"

    ''' <summary>
    ''' The wage checks of the dates (check type 2) as their pay lines hold them; the pay lines
    ''' (PayType True) and pre-tax deduction lines (PayType False) of each check, with its employee.
    ''' </summary>
    Private Function ReportPayLines(ByVal db As MyDatabaseContext, ByVal strDate1 As String, ByVal strDate2 As String) As List(Of PR_PayInformation)
        ' CDate parses with the current culture. An unparseable date throws here, and the
        ' exception reaches the calling report's Try block.
        Dim datFrom As Date = CDate(strDate1), datTo As Date = CDate(strDate2)
        ' Both bounds are inclusive. ToList loads the lines once, so the later filters and
        ' groupings run in memory.
        Return (From p In db.PR_PayInformation
                Where p.Main_CheckRegister.CheckDate >= datFrom And p.Main_CheckRegister.CheckDate <= datTo And p.Main_CheckRegister.CheckType = CheckTypeEnum.Wages
                Select p).ToList
    End Function

    ''' <summary>
    ''' Whether the line belongs to the chosen employee (an empty choice or "All Employees" takes
    ''' every one) and, unless void checks are asked for, to a check that is not void.
    ''' </summary>
    Private Function ReportLineChosen(ByVal p As PR_PayInformation, ByVal strEmployee As String, Optional ByVal blnIncludeVoid As Boolean = False) As Boolean
        ' Surrounding spaces are removed, so "  All Employees " still selects everyone.
        strEmployee = strEmployee.Trim
        ' The void test comes first, so a void check is dropped even for the chosen employee. A
        ' check whose void flag is null counts as not void.
        If Not blnIncludeVoid AndAlso p.Main_CheckRegister.CheckVoid.GetValueOrDefault Then Return False
        If strEmployee.Length = 0 OrElse strEmployee = "All Employees" Then Return True
        Return p.Main_CheckRegister.PR_EmployeeInfo.EmpID = strEmployee
    End Function

    ''' <summary>The employee's place in the sort order the screen chose from listSortOrder: 0 employee number, 1 name.</summary>
    Private Function ReportSortKey(ByVal ee As PR_EmployeeInfo, ByVal strSortIndex As String) As String
        ' Keys are compared as text, so under sort index 0 employee "10" comes before "9". The
        ' EmpID at the end of the name key keeps two employees with the same name in a fixed
        ' order. Val of an empty string is 0, so no choice sorts by employee number.
        If Val(strSortIndex) = 1 Then Return ee.LName & ", " & ee.FName & " " & ee.EmpID
        Return ee.EmpID
    End Function

    Private Function ReportAmount(ByVal dec As Decimal) As String
        ' Two decimals with the current culture's grouping; under en-US, 1234.5 gives "1,234.50".
        Return FormatNumber(dec, 2)
    End Function

    ''' <summary>
    ''' A report table in the reports' font with its caption row, bold and repeated at the top of
    ''' each page; the rows follow from row 1.
    ''' </summary>
    Friend Function NewReportTable(ByVal captions As IList(Of String)) As C1.C1Preview.RenderTable
        Dim rt As New C1.C1Preview.RenderTable
        rt.CellStyle.Font = New Font("Consolas", 8)
        For c As Integer = 0 To captions.Count - 1
            rt.Cells(0, c).Text = captions(c)
        Next
        rt.Rows(0).Style.FontBold = True
        ' Marking row 0 as a page-header row group makes the captions repeat when the table breaks
        ' across pages.
        rt.RowGroups(0, 1).PageHeader = True
        Return rt
    End Function

    ''' <summary>
    ''' Adds the report's rows to the viewer's document as a table under its title: the caption
    ''' row, then the rows, the last one the totals. Given a screen's grid (fg), the captions and rows
    ''' go into the grid instead, from its column 1: the captions into its fixed row, each row added.
    ''' </summary>
    Private Sub AddReportTable(ByVal doc As C1.C1Preview.C1PrintDocument, ByVal arrCaptions As String(), ByVal rows As List(Of String()), Optional ByVal fg As C1FlexGrid = Nothing)
        ' Grid path: column 0 is left alone, and the rows are appended after whatever rows the
        ' grid already holds. A caller that wants a fresh list must reset the grid first.
        If fg IsNot Nothing Then
            For c As Integer = 0 To arrCaptions.Length - 1
                fg(0, c + 1) = arrCaptions(c)
            Next
            For Each row In rows
                ' Each new row is the grid's last, so Rows.Count - 1 addresses the row just added.
                fg.Rows.Add()
                For c As Integer = 0 To row.Length - 1
                    fg(fg.Rows.Count - 1, c + 1) = row(c)
                Next
            Next
            Return
        End If
        ' Row r of the list becomes table row r + 1, because row 0 holds the captions.
        Dim rt As C1.C1Preview.RenderTable = NewReportTable(arrCaptions)
        For r As Integer = 0 To rows.Count - 1
            For c As Integer = 0 To rows(r).Length - 1
                ' Appending "" turns Nothing cells into empty text.
                rt.Cells(r + 1, c).Text = rows(r)(c) & ""
            Next
        Next
        doc.Body.Children.Add(rt)
        ' An empty block after the table keeps the next element on the document from touching it.
        doc.Body.Children.Add(New C1.C1Preview.RenderEmpty("0.25"))
    End Sub

    ''' <summary>
    ''' 401K report (index 71). Parameters, tab-separated: start, end, employee ID, department flag,
    ''' tax ID flag. Each employee with 401(k) deferrals in the checks of the dates (the pre-tax
    ''' deductions whose type is "401(k)" of listPreTaxType), with the gross wages of those checks;
    ''' the flags add the employee's department and tax ID (SSN).
    ''' </summary>
    Friend Sub Print401KReport(ByVal doc As C1.C1Preview.C1PrintDocument, ByVal strParameters As String)
        ' Padding with four tabs guarantees at least five fields. For "start<TAB>end", the fields
        ' p(2) to p(4) are empty; Val gives 0 for both flags, and the empty employee choice
        ' selects everyone.
        Dim p() As String = (strParameters & vbTab & vbTab & vbTab & vbTab).Split(vbTab)
        Dim blnDepartment As Boolean = Val(p(3)) = 1, blnTaxID As Boolean = Val(p(4)) = 1
        Dim db As New MyDatabaseContext(g_strConnectionString)
        Dim cls As New WELSANOR.MainSecurityManager
        Try
            ' The IDs of the pre-tax deductions with TaxType 1. These are matched against each pay
            ' line's IdDescription below.
            Dim lst401K = (From pt In db.PR_PreTaxDeduction Where pt.TaxType = 1 Select pt.IdDescription).ToList
            Dim lines = ReportPayLines(db, p(0), p(1)).Where(Function(l) ReportLineChosen(l, p(2))).ToList
            Dim captions As New List(Of String)({"Employee ID", "Employee Name"})
            If blnDepartment Then captions.Add("Department")
            If blnTaxID Then captions.Add("Tax ID")
            captions.AddRange({"Gross Wages", "401(k) Deferral"})

            Dim rows As New List(Of String())
            Dim decTotalGross, decTotal401K As Decimal
            ' One group per employee across all their checks in the range, ordered by "LName,
            ' FName" of the group's first line.
            For Each emp In lines.GroupBy(Function(l) l.Main_CheckRegister.IdEmployee).OrderBy(Function(g) g.First.Main_CheckRegister.PR_EmployeeInfo.LName & ", " & g.First.Main_CheckRegister.PR_EmployeeInfo.FName)
                ' Only deduction lines (PayType False) count. Math.Abs makes the sum the same
                ' whether amounts are stored negative or positive; for example, -100 and 50 give
                ' 150.
                Dim dec401K As Decimal = emp.Where(Function(l) Not l.PayType.GetValueOrDefault And lst401K.Contains(l.IdDescription)).Sum(Function(l) Math.Abs(l.TotalAmount.GetValueOrDefault))
                ' Employees without a deferral are left out entirely, so their gross wages do not
                ' reach the totals either.
                If dec401K = 0 Then Continue For
                ' Gross is the sum of the pay lines (PayType True) of the same employee's checks
                ' in the range.
                Dim decGross As Decimal = emp.Where(Function(l) l.PayType.GetValueOrDefault).Sum(Function(l) l.TotalAmount.GetValueOrDefault)
                Dim ee As PR_EmployeeInfo = emp.First.Main_CheckRegister.PR_EmployeeInfo
                Dim row As New List(Of String)({ee.EmpID, ee.LName & ", " & ee.FName})
                ' One department lookup per listed employee; an unknown department ID gives an
                ' empty cell.
                If blnDepartment Then row.Add((From d In db.Main_Departments Where d.Id = ee.DeptID Select d.DepartmentName).FirstOrDefault & "")
                If blnTaxID Then row.Add(cls.StringDecrypt(ee.SSN, g_MSGText) & "")
                row.AddRange({ReportAmount(decGross), ReportAmount(dec401K)})
                rows.Add(row.ToArray)
                decTotalGross += decGross
                decTotal401K += dec401K
            Next
            ' rows.Count is taken before the totals row is added, so it counts the employee rows.
            ' The blank cells keep the totals aligned when the optional columns are present.
            Dim total As New List(Of String)({"Total", rows.Count & " Employees"})
            If blnDepartment Then total.Add("")
            If blnTaxID Then total.Add("")
            total.AddRange({ReportAmount(decTotalGross), ReportAmount(decTotal401K)})
            rows.Add(total.ToArray)
            AddReportTable(doc, captions.ToArray, rows)
        Catch ex As Exception
            MsgBox("Unable to create the document.  " & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Simple IRA report (index 72). Parameters, tab-separated: start, end, employee ID, void
    ''' flag, pay-date flag, sort index ending in "|". One row a check with SIMPLE IRA salary
    ''' deferrals (the pre-tax deductions reported in W-2 box 12 with code "S"), with its period or,
    ''' with the flag, its pay date; void checks only with their flag.
    ''' </summary>
    Friend Sub PrintSimpleIRAReport(ByVal doc As C1.C1Preview.C1PrintDocument, ByVal strParameters As String)
        ' Five tabs of padding guarantee the six fields even when the trailing parameters are
        ' missing.
        Dim p() As String = (strParameters & vbTab & vbTab & vbTab & vbTab & vbTab).Split(vbTab)
        Dim blnIncludeVoid As Boolean = Val(p(3)) = 1, blnPayDate As Boolean = Val(p(4)) = 1
        ' The sort index arrives with a trailing "|", which is stripped so that Val reads "1|" as
        ' 1.
        Dim strSort As String = p(5).Replace("|", "")
        Dim db As New MyDatabaseContext(g_strConnectionString)
        Try
            ' Deductions whose W2Field1 is "S" are the ones summed as SIMPLE IRA.
            Dim lstSimpleIRA = (From pt In db.PR_PreTaxDeduction Where pt.W2Field1 = "S" Select pt.IdDescription).ToList
            Dim lines = ReportPayLines(db, p(0), p(1)).Where(Function(l) ReportLineChosen(l, p(2), blnIncludeVoid)).ToList
            Dim rows As New List(Of String())
            Dim decTotalGross, decTotalIRA As Decimal
            ' Grouping by check ID gives one row per check. The rows are ordered by employee (by
            ' the chosen key), then by check date within each employee.
            For Each chk In lines.GroupBy(Function(l) l.Main_CheckRegister.Id).OrderBy(Function(g) ReportSortKey(g.First.Main_CheckRegister.PR_EmployeeInfo, strSort)).ThenBy(Function(g) g.First.Main_CheckRegister.CheckDate)
                Dim decIRA As Decimal = chk.Where(Function(l) Not l.PayType.GetValueOrDefault And lstSimpleIRA.Contains(l.IdDescription)).Sum(Function(l) Math.Abs(l.TotalAmount.GetValueOrDefault))
                ' Checks without a SIMPLE IRA deduction are skipped, so their gross is not
                ' totalled.
                If decIRA = 0 Then Continue For
                Dim decGross As Decimal = chk.Where(Function(l) l.PayType.GetValueOrDefault).Sum(Function(l) l.TotalAmount.GetValueOrDefault)
                Dim c As Main_CheckRegister = chk.First.Main_CheckRegister
                Dim strDate As String
                If blnPayDate Then
                    strDate = CDate(c.CheckDate).ToShortDateString
                Else
                    strDate = CDate(c.PrBeginPeriodDate).ToShortDateString & " - " & CDate(c.PrEndPeriodDate).ToShortDateString
                End If
                ' A void check appears only when blnIncludeVoid let it through ReportLineChosen.
                ' It is then marked " VOID" and its amounts still add to the totals below.
                rows.Add({c.PR_EmployeeInfo.EmpID, c.PR_EmployeeInfo.LName & ", " & c.PR_EmployeeInfo.FName, strDate,
                          c.CheckNumber & If(c.CheckVoid.GetValueOrDefault, " VOID", ""), ReportAmount(decGross), ReportAmount(decIRA)})
                decTotalGross += decGross
                decTotalIRA += decIRA
            Next
            ' The count is the number of check rows, taken before this totals row is added.
            rows.Add({"Total", rows.Count & " Checks", "", "", ReportAmount(decTotalGross), ReportAmount(decTotalIRA)})
            AddReportTable(doc, {"Employee ID", "Employee Name", If(blnPayDate, "Pay Date", "Period"), "Check No.", "Gross Wages", "SIMPLE IRA"}, rows)
        Catch ex As Exception
            MsgBox("Unable to create the document.  " & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ' The federal minimum wage the employer's credit for social security and Medicare taxes on
    ' tips counts from: only the tips above what brings the pay to it earn the credit.
    Private Const m_decTipsCreditMinimumWage As Decimal = 5.15D

    ''' <summary>
    ''' Tips credit report (index 74). Parameters, "|"-separated: start, end, employee ID, state,
    ''' sort index, file location. For each employee paid tips (the cash and charge tips pay types)
    ''' in the checks of the dates and state: hours, wages, tips, the tips above the minimum wage
    ''' and the credit, the employer's social security and Medicare rates of the year on those tips.
    ''' </summary>
    Friend Sub PrintTipsCreditReport(ByVal doc As C1.C1Preview.C1PrintDocument, ByVal strParameters As String)
        ' Padding with five pipes guarantees six fields, so a short parameter string still indexes
        ' safely.
        Dim p() As String = (strParameters & "|||||").Split("|"c)
        Dim db As New MyDatabaseContext(g_strConnectionString)
        Try
            ' The employer rates are looked up for the year of the start date only, even when the
            ' range crosses into another year.
            Dim strYear As String = CDate(p(0)).Year.ToString
            ' A percentage, divided by 100 below. For example, if the functions return 6.2 and
            ' 1.45, decRate is 7.65 and the caption reads "Credit 7.65%".
            Dim decRate As Decimal = GetEmployerSocialSecurityTaxRate(strYear) + GetEmployerMedicareTaxRate(strYear)
            ' Only pay lines (PayType True) count, and they must match the chosen employee and,
            ' through IsSameState, the chosen state. Void checks are excluded by
            ' ReportLineChosen's default.
            Dim lines = ReportPayLines(db, p(0), p(1)).Where(Function(l) l.PayType.GetValueOrDefault AndAlso ReportLineChosen(l, p(2)) AndAlso IsSameState(l.StateCode, p(3).Trim)).ToList
            Dim isTips = Function(l As PR_PayInformation) l.IdDescription = PR_PayTypeDefault._Tips_Cash Or l.IdDescription = PR_PayTypeDefault._Tips_Charge
            Dim rows As New List(Of String())
            Dim decTotalTips, decTotalCreditTips, decTotalCredit As Decimal
            ' One group per employee, ordered by the sort key from p(4).
            For Each emp In lines.GroupBy(Function(l) l.Main_CheckRegister.IdEmployee).OrderBy(Function(g) ReportSortKey(g.First.Main_CheckRegister.PR_EmployeeInfo, p(4)))
                Dim decTips As Decimal = emp.Where(isTips).Sum(Function(l) l.TotalAmount.GetValueOrDefault)
                ' Employees with no tips get no row and add nothing to the totals.
                If decTips = 0 Then Continue For
                ' Every pay line that is not a tip counts toward the cash wages that can reach the
                ' minimum.
                Dim decWages As Decimal = emp.Where(Function(l) Not isTips(l)).Sum(Function(l) l.TotalAmount.GetValueOrDefault)
                ' The three hour fields are summed as minutes; they are divided by 60 below and
                ' passed to ConvertMinutesToRateHours.
                Dim intMinutes As Integer = emp.Sum(Function(l) l.RegHours.GetValueOrDefault + l.OTHours.GetValueOrDefault + l.DTHours.GetValueOrDefault)
                ' For example, 2400 minutes is 40 hours, and 40 × 5.15 = 206.00. With wages of 150
                ' the shortfall is 56.00, so tips of 300 leave 244.00 that earn the credit. When
                ' wages are 206 or more, the shortfall is 0 and all tips count.
                Dim decCreditTips As Decimal = decTips - Math.Max(0D, CDec(FormatNumber(intMinutes / 60 * m_decTipsCreditMinimumWage, 2)) - decWages)
                ' Tips smaller than the shortfall would go negative; for example, 40 - 56 = -16 is
                ' clamped to 0.
                If decCreditTips < 0 Then decCreditTips = 0
                ' Rounded to cents through FormatNumber; for example, 244.00 × 7.65 / 100 = 18.666
                ' gives 18.67.
                Dim decCredit As Decimal = CDec(FormatNumber(decCreditTips * decRate / 100, 2))
                Dim ee As PR_EmployeeInfo = emp.First.Main_CheckRegister.PR_EmployeeInfo
                rows.Add({ee.EmpID, ee.LName & ", " & ee.FName, ConvertMinutesToRateHours(intMinutes), ReportAmount(decWages), ReportAmount(decTips),
                          ReportAmount(decCreditTips), ReportAmount(decCredit)})
                decTotalTips += decTips
                decTotalCreditTips += decCreditTips
                decTotalCredit += decCredit
            Next
            ' Hours and wages are not totalled, so those cells are left blank.
            rows.Add({"Total", rows.Count & " Employees", "", "", ReportAmount(decTotalTips), ReportAmount(decTotalCreditTips), ReportAmount(decTotalCredit)})
            AddReportTable(doc, {"Employee ID", "Employee Name", "Hours", "Wages", "Tips", "Tips Above Minimum Wage", "Credit " & decRate & "%"}, rows)
        Catch ex As Exception
            MsgBox("Unable to create the document.  " & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Summary report (index 75). Parameters, tab-separated: start, end, employee ID, sort index,
    ''' then the six pre-tax deductions chosen (their description ids, empty where none). For each
    ''' employee paid in the dates: checks, gross wages, each chosen pre-tax deduction, the taxes
    ''' and deductions withheld and the net pay.
    ''' </summary>
    Friend Sub PrintSummaryReport(ByVal doc As C1.C1Preview.C1PrintDocument, ByVal strParameters As String)
        ' Ten tabs of padding guarantee at least eleven fields, so p(4) to p(9) always exist.
        Dim p() As String = (strParameters & StrDup(10, vbTab)).Split(vbTab)
        Dim db As New MyDatabaseContext(g_strConnectionString)
        Try
            Dim lstPreTax As New List(Of Long)
            Dim captions As New List(Of String)({"Employee ID", "Employee Name", "Checks", "Gross Wages"})
            ' Zero, empty and repeated IDs are skipped. For example, "12", "", "12", "7" give the
            ' IDs {12, 7}, each with a caption column. A description that is not found gives an
            ' empty caption.
            For i As Integer = 4 To 9
                If Val(p(i)) <> 0 AndAlso Not lstPreTax.Contains(CLng(Val(p(i)))) Then
                    Dim lngId As Long = CLng(Val(p(i)))
                    lstPreTax.Add(lngId)
                    captions.Add((From d In db.PR_Descriptions Where d.Id = lngId Select d.Description).FirstOrDefault & "")
                End If
            Next
            captions.AddRange({"Taxes And Deductions", "Net Pay"})

            Dim lines = ReportPayLines(db, p(0), p(1)).Where(Function(l) ReportLineChosen(l, p(2))).ToList
            Dim rows As New List(Of String())
            ' Sized to the caption count. amounts(i) is stored at i + 2, so each value lines up
            ' with its caption column: checks at 2, gross at 3, then the chosen deductions, taxes
            ' and deductions, and net pay. Slots 0 and 1 stay unused.
            Dim decTotals(captions.Count - 1) As Decimal
            For Each emp In lines.GroupBy(Function(l) l.Main_CheckRegister.IdEmployee).OrderBy(Function(g) ReportSortKey(g.First.Main_CheckRegister.PR_EmployeeInfo, p(3)))
                ' Distinct collapses the employee's lines to their checks using the check objects'
                ' default equality.
                Dim checks = emp.Select(Function(l) l.Main_CheckRegister).Distinct.ToList
                Dim amounts As New List(Of Decimal)({checks.Count, emp.Where(Function(l) l.PayType.GetValueOrDefault).Sum(Function(l) l.TotalAmount.GetValueOrDefault)})
                For Each lngId In lstPreTax
                    ' As in the other reports, only deduction lines count, as absolute values.
                    amounts.Add(emp.Where(Function(l) Not l.PayType.GetValueOrDefault And l.IdDescription = lngId).Sum(Function(l) Math.Abs(l.TotalAmount.GetValueOrDefault)))
                Next
                ' Sums every deduction row of each listed check, not only lines already filtered.
                amounts.Add(checks.Sum(Function(c) c.PR_DeductionInformation.Sum(Function(d) d.Amount.GetValueOrDefault)))
                ' Net pay is each check's recorded total.
                amounts.Add(checks.Sum(Function(c) c.CheckTotalAmount.GetValueOrDefault))
                Dim ee As PR_EmployeeInfo = emp.First.Main_CheckRegister.PR_EmployeeInfo
                ' The check count prints as a plain number; the money columns go through
                ' ReportAmount.
                Dim row As New List(Of String)({ee.EmpID, ee.LName & ", " & ee.FName, amounts(0).ToString})
                row.AddRange(amounts.Skip(1).Select(AddressOf ReportAmount))
                rows.Add(row.ToArray)
                For i As Integer = 0 To amounts.Count - 1
                    decTotals(i + 2) += amounts(i)
                Next
            Next
            ' decTotals(2) holds the total number of checks. The money totals begin at index 3.
            Dim total As New List(Of String)({"Total", rows.Count & " Employees", decTotals(2).ToString})
            total.AddRange(decTotals.Skip(3).Select(AddressOf ReportAmount))
            rows.Add(total.ToArray)
            AddReportTable(doc, captions.ToArray, rows)
        Catch ex As Exception
            MsgBox("Unable to create the document.  " & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Employee earnings report (index 86). Parameters, comma-separated: "start - end", employee
    ''' ID, state, sort index, action code. For each employee paid in the dates and state, one row
    ''' a pay type with its hours and amount, then the employee's total; the report's total last.
    ''' </summary>
    Friend Sub PrintEarningsReport(ByVal doc As C1.C1Preview.C1PrintDocument, ByVal strParameters As String)
        ' Four commas of padding guarantee the five fields. The first field holds both dates,
        ' split on " - ".
        Dim p() As String = (strParameters & ",,,,").Split(","c)
        Dim arrDates() As String = Split(p(0), " - ")
        Dim db As New MyDatabaseContext(g_strConnectionString)
        Try
            ' Only pay lines count, filtered by employee, state and the default exclusion of void
            ' checks.
            Dim lines = ReportPayLines(db, arrDates(0), arrDates(1)).Where(Function(l) l.PayType.GetValueOrDefault AndAlso ReportLineChosen(l, p(1)) AndAlso IsSameState(l.StateCode, p(2).Trim)).ToList
            Dim rows As New List(Of String())
            Dim intTotalMinutes As Integer, decTotal As Decimal
            For Each emp In lines.GroupBy(Function(l) l.Main_CheckRegister.IdEmployee).OrderBy(Function(g) ReportSortKey(g.First.Main_CheckRegister.PR_EmployeeInfo, p(3)))
                Dim ee As PR_EmployeeInfo = emp.First.Main_CheckRegister.PR_EmployeeInfo
                ' Pay types are ordered by their description ID, not by their name.
                For Each payType In emp.GroupBy(Function(l) l.IdDescription).OrderBy(Function(g) g.Key)
                    Dim intMinutes As Integer = payType.Sum(Function(l) l.RegHours.GetValueOrDefault + l.OTHours.GetValueOrDefault + l.DTHours.GetValueOrDefault)
                    ' The employee ID and name are repeated on every pay-type row. The caption
                    ' comes from the first line's description.
                    rows.Add({ee.EmpID, ee.LName & ", " & ee.FName, payType.First.PR_Descriptions.Description & "",
                              ConvertMinutesToRateHours(intMinutes), ReportAmount(payType.Sum(Function(l) l.TotalAmount.GetValueOrDefault))})
                Next
                Dim intEmpMinutes As Integer = emp.Sum(Function(l) l.RegHours.GetValueOrDefault + l.OTHours.GetValueOrDefault + l.DTHours.GetValueOrDefault)
                Dim decEmp As Decimal = emp.Sum(Function(l) l.TotalAmount.GetValueOrDefault)
                ' The employee's subtotal row leaves the ID and name blank so that it stands apart
                ' from the detail rows.
                rows.Add({"", "", "Employee Total", ConvertMinutesToRateHours(intEmpMinutes), ReportAmount(decEmp)})
                intTotalMinutes += intEmpMinutes
                decTotal += decEmp
            Next
            ' The report total has no employee count, unlike the other reports.
            rows.Add({"Total", "", "", ConvertMinutesToRateHours(intTotalMinutes), ReportAmount(decTotal)})
            AddReportTable(doc, {"Employee ID", "Employee Name", "Pay Type", "Hours", "Amount"}, rows)
        Catch ex As Exception
            MsgBox("Unable to create the document.  " & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Check register (index 73). Parameters: "from|to" (PR_CheckRegisterInformaton). The wage
    ''' checks (type 2, paid to their employee) and tax deposit checks (type 3, to their payee) of
    ''' the dates in date and number order, a void check marked and left out of the total. Given the
    ''' screen's grid (fg), the rows go into it instead; given a checking account, its checks only.
    ''' </summary>
    Friend Sub PrintCheckRegisterReport(ByVal doc As C1.C1Preview.C1PrintDocument, ByVal strParameters As String, Optional ByVal fg As C1FlexGrid = Nothing, Optional ByVal lnCheckingAccount As Long = 0)
        ' One pipe of padding makes p(1) exist even when the separator is missing.
        Dim p() As String = (strParameters & "|").Split("|"c)
        Dim datFrom As Date = CDate(p(0)), datTo As Date = CDate(p(1))
        Dim db As New MyDatabaseContext(g_strConnectionString)
        Try
            ' Both wage and tax deposit checks are selected, void ones included. An account of 0
            ' takes every account; otherwise only that account's checks are kept.
            Dim checks = (From c In db.Main_CheckRegister
                          Where c.CheckDate >= datFrom And c.CheckDate <= datTo And (c.CheckType = CheckTypeEnum.Wages Or c.CheckType = CheckTypeEnum.TaxDeposit) And (lnCheckingAccount = 0 Or c.IdCheckingAccount = lnCheckingAccount)
                          Order By c.CheckDate, c.CheckNumber).ToList
            Dim rows As New List(Of String())
            Dim decTotal As Decimal = 0
            For Each c In checks
                Dim blnVoid As Boolean = c.CheckVoid.GetValueOrDefault
                ' Checks linked to an employee show the employee's name; others, such as deposits,
                ' show their PayTo text.
                Dim strPayee As String = If(c.PR_EmployeeInfo Is Nothing, c.PayTo & "", c.PR_EmployeeInfo.LName & ", " & c.PR_EmployeeInfo.FName)
                ' A void check shows "VOID" in place of its amount.
                rows.Add({CDate(c.CheckDate).ToShortDateString, c.CheckNumber & "", If(c.PR_EmployeeInfo Is Nothing, "", c.PR_EmployeeInfo.EmpID), strPayee,
                          If(blnVoid, "VOID", ReportAmount(c.CheckTotalAmount.GetValueOrDefault))})
                ' Void checks are counted in the row total but not in the amount. For example,
                ' checks of 100, 50 (void) and 200 give "3 Checks" and a total of 300.00.
                If Not blnVoid Then decTotal += c.CheckTotalAmount.GetValueOrDefault
            Next
            rows.Add({"Total", rows.Count & " Checks", "", "", ReportAmount(decTotal)})
            ' Passing fg on sends the rows to the screen's grid instead of the document.
            AddReportTable(doc, {"Check Date", "Check Number", "Employee ID", "Pay To", "Amount"}, rows, fg)
        Catch ex As Exception
            MsgBox("Unable to create the document.  " & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    ''' <summary>
    ''' Overtime compensation report (index 106). Parameters: "from - to; Location = state"
    ''' (PR_OvertimeCompensation). Each employee paid in the dates and state (the pay lines' work
    ''' state): the regular, overtime and double time hours and wages of the wage checks not void,
    ''' then the total. Given the screen's grid (fg), the rows go into it instead.
    ''' </summary>
    Friend Sub PrintOvertimeCompensationReport(ByVal doc As C1.C1Preview.C1PrintDocument, ByVal strParameters As String, Optional ByVal fg As C1FlexGrid = Nothing)
        ' Appending the separator guarantees a second field. For "a - b; Location = XX", p(1) is
        ' "XX"; without a location, p(1) is empty.
        Dim p() As String = Split(strParameters & "; Location = ", "; Location = ")
        Dim arrDates() As String = Split(p(0), " - ")
        Dim db As New MyDatabaseContext(g_strConnectionString)
        Try
            ' The empty employee choice takes everyone and drops void checks. Only pay lines
            ' count.
            Dim lines = ReportPayLines(db, arrDates(0), arrDates(1)).Where(Function(l) l.PayType.GetValueOrDefault AndAlso ReportLineChosen(l, "") AndAlso IsSameState(l.StateCode, p(1).Trim)).ToList
            Dim rows As New List(Of String())
            Dim decTotals(5) As Decimal
            ' This report always sorts by name, using key "1".
            For Each emp In lines.GroupBy(Function(l) l.Main_CheckRegister.IdEmployee).OrderBy(Function(g) ReportSortKey(g.First.Main_CheckRegister.PR_EmployeeInfo, "1"))
                Dim ee As PR_EmployeeInfo = emp.First.Main_CheckRegister.PR_EmployeeInfo
                ' The hour fields are summed as minutes and shown through
                ' ConvertMinutesToRateHours. The even entries are minutes and the odd entries are
                ' money, all held in one Decimal array.
                Dim amounts() As Decimal = {emp.Sum(Function(l) l.RegHours.GetValueOrDefault), emp.Sum(Function(l) l.RegAmount.GetValueOrDefault),
                                            emp.Sum(Function(l) l.OTHours.GetValueOrDefault), emp.Sum(Function(l) l.OTAmount.GetValueOrDefault),
                                            emp.Sum(Function(l) l.DTHours.GetValueOrDefault), emp.Sum(Function(l) l.DTAmount.GetValueOrDefault)}
                rows.Add({ee.EmpID, ee.LName & ", " & ee.FName, ConvertMinutesToRateHours(amounts(0)), ReportAmount(amounts(1)), ConvertMinutesToRateHours(amounts(2)),
                          ReportAmount(amounts(3)), ConvertMinutesToRateHours(amounts(4)), ReportAmount(amounts(5))})
                ' The six running totals follow the same minutes/money layout as amounts.
                For i As Integer = 0 To 5
                    decTotals(i) += amounts(i)
                Next
            Next
            rows.Add({"Total", rows.Count & " Employees", ConvertMinutesToRateHours(decTotals(0)), ReportAmount(decTotals(1)), ConvertMinutesToRateHours(decTotals(2)),
                      ReportAmount(decTotals(3)), ConvertMinutesToRateHours(decTotals(4)), ReportAmount(decTotals(5))})
            AddReportTable(doc, {"Employee ID", "Employee Name", "Regular Hours", "Regular Wages", "Overtime Hours", "Overtime Wages", "Double Time Hours", "Double Time Wages"}, rows, fg)
        Catch ex As Exception
            MsgBox("Unable to create the document.  " & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

#End Region


End Module
