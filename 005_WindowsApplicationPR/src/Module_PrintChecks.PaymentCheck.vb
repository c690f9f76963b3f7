' Produces a single PDF of payroll check pages from the visible rows of a C1FlexGrid and shows it.
' Employee, pay, balance, code and accrual tables are each read once up front, and each grid row
' is then matched to them in memory with DataTable.Select. A row gets a page only when it has an
' EmployeePayroll record for the period and a matching EmployeeEngagement record. Each page
' carries a background image, an optional signature, two stub copies 485 units apart, and the
' check body between them. The PDF is saved to a fixed temporary path, handed to
' StartAndWaitProcess, and deleted in the Finally block, where fonts, image and stream are also
' released.
Imports C1.C1Pdf
Imports C1.C1Pdf.Text
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Text
Imports System.IO
Imports C1.Win.C1Command

Partial Module Module_PrintChecks

#Region " Public PrintPayrollChecks "

    ''' <summary>
    ''' Grid columns read per row: 1 is the key matched against EmployeePayroll.OracleCode, 3 is the
    ''' check date, 4 is an optional value printed at X 500, 5 is printed beside the name, 6
    ''' overrides the employee Code as the displayed name when non-blank, and 7 is the check amount.
    ''' blnPrintPTO changes only the vacation label, blnPrintDollarSign only the asterisk count in
    ''' the amount box, and strFont is the family for all four fonts.
    ''' </summary>
    Friend  Sub PrintPaymentCheck1(ByRef C1PdfDocument1 As C1.C1Pdf.C1PdfDocument, _
   ByVal C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid, _
   ByVal datFirstDay As Date, ByVal datLastDay As Date, _
   ByVal lngIdSignature As Long, ByVal blnPrintPTO As Boolean, _
    ByVal blnPrintDollarSign As Boolean, ByVal strMemo As String, _
    ByVal strFont As String, ByVal blnPrintPieceworkCheck As Boolean, _
     ByVal blnSuppressSSN As Boolean)

        ' The document comes in ByRef and may hold pages from an earlier run, so it is emptied
        ' first; the first employee is then drawn on the single page Clear leaves behind.
        C1PdfDocument1.Clear()

        ' The leading backslash makes this folder relative to the root of the current drive, not
        ' to the application folder.
        Dim DirectoryPath As String = "\PDFDocs\"
        If Not Directory.Exists(DirectoryPath) Then
            Directory.CreateDirectory(DirectoryPath)
        End If

        ' The file name is fixed, so each run overwrites the previous one, and the Finally block
        ' deletes it again after viewing.
        Dim PDFFile As String = DirectoryPath & "TempChecks.pdf"

        ' Name of an image embedded in the executing assembly, used as the full-page background;
        ' despite the variable name it is not a file path.
        Dim ImagePDF_OfficialCheck4FilePath As String = "MELTANIA.AME.Reporting.LayoutTemplates.CallevioCheck.jpg"

        ' All positions below are intLeftMargin or intTopMargin plus an offset, so moving these
        ' two shifts every string on the page together.
        Dim intLeftMargin As Integer = 25
        Dim intTopMargin As Integer = 18
        Dim intCheckDetailHomeLine As Integer = 485   ' Y offset of the second stub copy.
        ' Holds the Y of the current detail line while its copy is drawn 485 lower, so the loop
        ' can return to it and step down 15.
        Dim intLine As Integer = 0

        ' Offsets from intLeftMargin for the stub's detail columns. Pay lines use Code, Date,
        ' Number, OT and Gross; deduction lines use Classif, State and Emer; the totals row reuses
        ' both sets. The names do not describe what is printed in each column.
        Dim intCodeCol As Integer = 5
        Dim intDateCol As Integer = 90
        Dim intNumberCol As Integer = 135
        Dim intOTCol As Integer = 175
        Dim intGrossCol As Integer = 250
        Dim intClassifCol As Integer = 320
        Dim intStateCol As Integer = 420
        Dim intEmerCol As Integer = 495

        ' Per-employee running totals, reset for every grid row. Gross, Emer and Holiday sum the
        ' pay-line fields _p3, _p4 and _p5; Total and OT sum the deduction fields _p2 and _p3. The
        ' net printed later is dblTotalHoliday minus dblTotalOT.
        Dim dblTotalGross As Decimal = 0
        Dim dblTotalEmer As Decimal = 0
        Dim dblTotalHoliday As Decimal = 0
        Dim dblTotal As Decimal = 0
        Dim dblTotalOT As Decimal = 0

        Dim strPayrollNote As String = String.Empty
        Dim strCheckNbr As String = String.Empty
        ' The start is the latest first of December on or before datFirstDay. Its year comes
        ' from datFirstDay, whatever datLastDay is.
        Dim datCalendar As Date = New Date(If(datFirstDay.Month = 12, datFirstDay.Year, datFirstDay.Year - 1), 12, 1)
        ' objImageSignature holds the background page image, not the signature, and
        ' objBitMapSignature holds the signature; both are reused on every new page.
        Dim objBitMapSignature As Image = Nothing
        Dim objImageSignature As Image = Nothing
        ' Kept in a variable because an Image made by Image.FromStream needs its stream open for
        ' as long as the image is used, so it is disposed only in Finally, after the image.
        Dim stream As Stream = Nothing

        ' Inflating the empty rectangle by 80 by 20 gives X -80, Y -20, width 160, height 40. X
        ' and Y are then set to 350 and 400, so the signature fills 350 to 510 across and 400 to
        ' 440 down.
        Const wthSignature As Single = 80
        Const htgSignature As Single = 20
        Dim rectSignature As New System.Drawing.RectangleF
        rectSignature.Inflate(wthSignature, htgSignature)
        rectSignature.X = 350
        rectSignature.Y = 400

        ' Get check top stock
        If Len(ImagePDF_OfficialCheck4FilePath) Then
            ' This block runs before the Try, so an exception while reading the resource or
            ' building the image goes to the caller instead of the message box below.
            stream = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(ImagePDF_OfficialCheck4FilePath)
            objImageSignature = Image.FromStream(stream)
            ' The background is stretched over the whole page rectangle and drawn before any text
            ' on the first page.
            C1PdfDocument1.DrawImage(objImageSignature, C1PdfDocument1.PageRectangle)

            ' objBitMapSignature is passed here for lngIdSignature and later drawn as the
            ' signature; it is fetched even when m_PrintSignature turns signature drawing off.
            GetImageFromDB(objBitMapSignature, lngIdSignature)

            ' m_PrintSignature is module-level state, not a parameter, so the caller must set it
            ' before this method runs.
            If m_PrintSignature Then
                C1PdfDocument1.DrawImage(objBitMapSignature, rectSignature)
            End If
        End If

        ' Declared outside the Try so the Finally block can dispose whichever fonts were created
        ' before a failure.
        Dim DrawFont As System.Drawing.Font = Nothing, CheckDateFont As System.Drawing.Font = Nothing, _
        NameFont As System.Drawing.Font = Nothing, NoteFont As System.Drawing.Font = Nothing

        Try
            Dim strFilter As String = String.Empty
            Dim strSQL As String = String.Empty

            ' Whole tables are loaded once and then filtered in memory per grid row, so the number
            ' of queries stays fixed however many checks are printed.
            strSQL = "SELECT Code, OracleCode, EmployeeNumberOnPayCheck, Name, Address01, Address02, City, StateCode, PostalCode, SSN, ActiveEmployee  FROM Employee"
            Dim dtEmployee As DataTable = QueryDatabaseForTable("Employee", strSQL)

            strSQL = "SELECT * FROM EmployeeEngagement"
            Dim dtEmployeeEngagement As DataTable = QueryDatabaseForTable("EmployeeEngagement", strSQL)

            strSQL = "SELECT * FROM SetupPay"
            Dim dtSetupPay As DataTable = QueryDatabaseForTable("SetupPay", strSQL)

            ' Unlike the other dated queries, this one puts the dates in # delimiters using the
            ' current culture's short date format; the rest use yyyy-MM-dd in invariant culture
            ' inside quotes.
            strSQL = "SELECT Number, EmployeeCode, Date, Hours, CodeType, PaymentPercentage, HoursPercentage, SuppressType, CrewNumber, ClientLeadNumber, ClientLeadName FROM Timecard WHERE SuppressType = TRUE AND Date >= #" & _
            datCalendar.ToShortDateString & _
            "# AND Date <= #" & _
            datLastDay.ToShortDateString & _
            "#"
            Dim dtTimeCard As DataTable = QueryDatabaseForTable("TimeCard", strSQL)

            ' Covers datCalendar through datLastDay, a wider window than the pay period, and is
            ' ordered newest first for the helpers that consume it.
            strSQL = "SELECT * FROM DeductionBalance WHERE DeductionBalance.Date >= '" & _
            datCalendar.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & _
            "' AND DeductionBalance.Date <= '" & _
            datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & _
            "' ORDER BY DeductionBalance.Date DESC"
            Dim dtDeductionBalance As DataTable = QueryDatabaseForTable("DeductionBalance", strSQL)

            ' Only this table is limited to the pay period datFirstDay through datLastDay, so an
            ' employee with no payroll row in the period gets no check.
            strSQL = "SELECT * FROM EmployeePayroll WHERE Date >= '" & _
            datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & _
            "' AND Date <= '" & _
            datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & _
            "'"
            Dim dtEmployeePayroll As DataTable = QueryDatabaseForTable("EmployeePayroll", strSQL)

            strSQL = "SELECT * FROM EarningBalance WHERE EarningBalance.Date >= '" & _
            datCalendar.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & _
            "' AND EarningBalance.Date <= '" & _
            datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & _
            "' ORDER BY EarningBalance.Date DESC"
            Dim dtEarningBalance As DataTable = QueryDatabaseForTable("EarningBalance", strSQL)

            strSQL = "SELECT * FROM DeductionDetail WHERE Date >= '" & _
            datCalendar.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & _
            "' AND Date <= '" & _
            datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & _
            "'"
            Dim dtDeductionDetail As DataTable = QueryDatabaseForTable("DeductionDetail", strSQL)

            strSQL = "SELECT * FROM EarningDetail WHERE Date >= '" & _
            datCalendar.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & _
            "' AND Date <= '" & _
            datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & _
            "'"
            Dim dtEarningDetail As DataTable = QueryDatabaseForTable("EarningDetail", strSQL)

            strSQL = "SELECT * FROM EarningBalanceYTD WHERE Date >= '" & _
            datCalendar.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & _
            "' AND Date <= '" & _
            datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & _
            "'"
            Dim dtEarningBalanceYTD As DataTable = QueryDatabaseForTable("EarningBalanceYTD", strSQL)

            ' The excluded codes and the SuppressType filter shape the deduction code list that is
            ' passed only to PayStub_VacationAndSickTimeCalculation.
            strSQL = "SELECT Number, Code, Description FROM CodeDeduction " & _
            "WHERE SuppressType = FALSE" & _
            " AND Code <> '16'" & _
            " AND Code <> '1099'" & _
            " AND Code <> '030'" & _
            " AND Code <> '050'" & _
            " AND Code <> '5X-'" & _
            " AND Code <> '7X-'" & _
            " AND Code <> '8X-'" & _
            " AND Code <> '51'" & _
            " AND Code <> '70'" & _
            " AND Code <> '80'" & _
            " AND Code <> '85'"
            Dim dtCodeDeduction As DataTable = QueryDatabaseForTable("CodeDeduction", strSQL)

            ' This earning code table goes to both NewGetPayInformation and
            ' NewGetDeductionInformation.
            strSQL = "SELECT Number, Code, Description FROM CodeEarning WHERE SuppressType = TRUE" & _
            " AND Code <> '8888'"
            Dim dtCodeEarning As DataTable = QueryDatabaseForTable("CodeEarning", strSQL)

            strSQL = "SELECT * FROM EarningBalanceBeginning"
            Dim dtEarningBalanceBeginning As DataTable = QueryDatabaseForTable("EarningBalanceBeginning", strSQL)

            strSQL = "SELECT * FROM EmployeeAccrual"
            Dim dtEmployeeAccrual As DataTable = QueryDatabaseForTable("EmployeeAccrual", strSQL)

            ' Font sizes in points. The 9-point CheckDateFont carries most stub text, the 11-point
            ' DrawFont the check body and header values, and the bold NameFont the names.
            Const sngFontSize As Single = 11
            Const sngFontSizeSmall As Single = 9

            DrawFont = New Font(strFont, sngFontSize)
            CheckDateFont = New Font(strFont, sngFontSizeSmall)
            NameFont = New Font(strFont, sngFontSize, (FontStyle.Bold))
            NoteFont = New Font(strFont, sngFontSize, (FontStyle.Italic))


            Dim decCheckAmt As New Decimal
            Dim strOracleCode As String = String.Empty
            Dim rectFarm3 As System.Drawing.RectangleF

            ' rectFarm3 is a single drawing cursor moved by setting X and Y before each
            ' DrawString; every string is drawn into it, so its position at each call decides
            ' where text lands.
            rectFarm3 = C1PdfDocument1.PageRectangle
            ' With LineAlignment Center and Alignment Near, each string is left-aligned at X and
            ' vertically centred in the 25-unit-high rectangle set per employee, so its baseline
            ' tracks Y.
            Dim sfFarm3 As New System.Drawing.StringFormat
            Dim datFarm3 As Date
            ' False until the first stub is drawn. The first employee uses the existing page; each
            ' later one calls NewPage, so three printable rows give three pages and two NewPage
            ' calls.
            Dim blnPrintedEmployeePayStub As Boolean = False
            ' Row 0 is the grid header, so the loop starts at 1; hidden rows are skipped, which
            ' lets grid filtering decide which checks print.
            For intRowIndex As Integer = 1 To C1FlexGrid1.Rows.Count - 1
                If C1FlexGrid1.Rows(intRowIndex).Visible Then

                    strOracleCode = C1FlexGrid1.Item(intRowIndex, 1).ToString

                    dblTotalGross = 0
                    dblTotalEmer = 0
                    dblTotalHoliday = 0
                    dblTotal = 0
                    dblTotalOT = 0

                    ' The key from grid column 1 is placed straight into the filter text with no
                    ' quotes.
                    strFilter = "OracleCode LIKE " & C1FlexGrid1.Item(intRowIndex, 1).ToString

                    Dim drEmp() As DataRow = dtEmployeePayroll.Select(strFilter)

                    ' drEmp(0) is the payroll record for this row; only its Code, ActiveEmployee
                    ' and NonResidentAlien values are read.
                    If drEmp.Length Then
                        Dim strCode As String = drEmp(0)("Code")
                        ' This value is both printed twice on each stub and passed as the
                        ' reference date to the pay, deduction and accrual helpers.
                        datFarm3 = CType(drEmp(0)("ActiveEmployee"), Date)

                        strFilter = "EmployeeCode LIKE " & drEmp(0)("Code")

                        Dim drEE() As DataRow = dtEmployeeEngagement.Select(strFilter)

                        ' Rows whose employee has no engagement record are skipped without a page,
                        ' and blnPrintedEmployeePayStub stays unchanged.
                        If drEE.Length Then

                            If blnPrintedEmployeePayStub Then
                                C1PdfDocument1.NewPage()

                                ' The background (read once, above) and signature belong to each
                                ' page, so they are drawn again on every new page, and drawn first
                                ' so that the text lands on top of them.
                                If Len(ImagePDF_OfficialCheck4FilePath) Then
                                    C1PdfDocument1.DrawImage(objImageSignature, C1PdfDocument1.PageRectangle)
                                    If m_PrintSignature Then
                                        C1PdfDocument1.DrawImage(objBitMapSignature, rectSignature)
                                    End If
                                End If

                            End If

                            ' Resets the cursor to a 1000 by 25 rectangle at the top margin for
                            ' each employee, so nothing left over from the previous page shifts
                            ' this one.
                            rectFarm3 = New System.Drawing.RectangleF(intLeftMargin, intTopMargin, 1000, 25)

                            sfFarm3.LineAlignment = StringAlignment.Center
                            sfFarm3.Alignment = StringAlignment.Near

                            ' This header block is not a mirror of itself. The top copy gets Name
                            ' at Y 18, Code at Y 28, Address01 at Y 28 and StateCode at Y 38; the
                            ' lower copy, 485 further down, gets Address02, City, PostalCode and
                            ' EmployeeNumberOnPayCheck.
                            rectFarm3.X = intLeftMargin + 425

                            C1PdfDocument1.DrawString((drEE(0)("Name").ToString) + "", CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)
                            rectFarm3.Y = intTopMargin + intCheckDetailHomeLine
                            C1PdfDocument1.DrawString(drEE(0)("Address02").ToString + "", CheckDateFont, Brushes.Black, _
                            rectFarm3, sfFarm3)
                            rectFarm3.Y = intTopMargin + 10
                            rectFarm3.X = intLeftMargin

                            C1PdfDocument1.DrawString(drEE(0)("Code").ToString + "", NameFont, Brushes.Black, rectFarm3, sfFarm3)

                            rectFarm3.X = intLeftMargin + 425
                            C1PdfDocument1.DrawString(drEE(0)("Address01").ToString + "", CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)

                            rectFarm3.Y = rectFarm3.Y + intCheckDetailHomeLine
                            rectFarm3.X = intLeftMargin
                            C1PdfDocument1.DrawString(drEE(0)("City").ToString + "", CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)

                            rectFarm3.X = intLeftMargin + 425
                            C1PdfDocument1.DrawString(drEE(0)("PostalCode").ToString + "", CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)

                            rectFarm3.Y = intTopMargin + 20
                            C1PdfDocument1.DrawString(drEE(0)("StateCode").ToString + "", CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)
                            rectFarm3.Y = rectFarm3.Y + intCheckDetailHomeLine
                            C1PdfDocument1.DrawString(drEE(0)("EmployeeNumberOnPayCheck").ToString + "", CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)

                            ' drEmployee2 is the Employee master row for the payroll Code and
                            ' supplies the fallback name, the encrypted SSN, the mailing address
                            ' and the key for the SetupPay lookup.
                            strFilter = "CODE like " & strCode

                            Dim drEmployee2() As DataRow = dtEmployee.Select(strFilter)

                            ' At Y 48 the name (grid column 6 when it is non-blank, otherwise the
                            ' employee Code) goes at X 105 and grid column 5 at X 360; the same
                            ' pair is repeated at Y 533.
                            rectFarm3.X = intLeftMargin + 80
                            rectFarm3.Y = intTopMargin + 30


                            If C1FlexGrid1.Item(intRowIndex, 6).ToString.Trim.Length > 0 Then
                                C1PdfDocument1.DrawString(C1FlexGrid1.Item(intRowIndex, 6).ToString, DrawFont, Brushes.Black, rectFarm3, sfFarm3)
                            Else
                                C1PdfDocument1.DrawString(drEmployee2(0)("Code").ToString + "", DrawFont, Brushes.Black, rectFarm3, sfFarm3)
                            End If

                            rectFarm3.X = intLeftMargin + 335
                            C1PdfDocument1.DrawString(C1FlexGrid1.Item(intRowIndex, 5).ToString, DrawFont, Brushes.Black, rectFarm3, sfFarm3)

                            rectFarm3.Y = rectFarm3.Y + intCheckDetailHomeLine

                            rectFarm3.X = intLeftMargin + 80
                            If C1FlexGrid1.Item(intRowIndex, 6).ToString.Trim.Length > 0 Then
                                C1PdfDocument1.DrawString(C1FlexGrid1.Item(intRowIndex, 6).ToString, DrawFont, Brushes.Black, rectFarm3, sfFarm3)
                            Else
                                C1PdfDocument1.DrawString(drEmployee2(0)("Code").ToString + "", DrawFont, Brushes.Black, rectFarm3, sfFarm3)
                            End If
                            rectFarm3.X = intLeftMargin + 335

                            C1PdfDocument1.DrawString(C1FlexGrid1.Item(intRowIndex, 5).ToString, DrawFont, Brushes.Black, rectFarm3, sfFarm3)

                            ' Y 63 line: the ActiveEmployee date twice at X 90 and X 170, the grid
                            ' check date at X 360, and grid column 4 at X 500 when present. It is
                            ' repeated at Y 548.
                            rectFarm3.X = intLeftMargin + 65
                            rectFarm3.Y = intTopMargin + 45
                            C1PdfDocument1.DrawString(CType(drEmp(0)("ActiveEmployee"), Date).ToShortDateString(), DrawFont, Brushes.Black, rectFarm3, sfFarm3)
                            rectFarm3.X = intLeftMargin + 145
                            C1PdfDocument1.DrawString(CType(drEmp(0)("ActiveEmployee"), Date).ToShortDateString(), DrawFont, Brushes.Black, rectFarm3, sfFarm3)
                            rectFarm3.X = intLeftMargin + 335
                            C1PdfDocument1.DrawString(CType(C1FlexGrid1.Item(intRowIndex, 3), Date).ToShortDateString(), DrawFont, Brushes.Black, rectFarm3, sfFarm3)

                            rectFarm3.X = intLeftMargin + 475
                            If Not IsNothing(C1FlexGrid1.Item(intRowIndex, 4)) Then
                                C1PdfDocument1.DrawString(C1FlexGrid1.Item(intRowIndex, 4).ToString, DrawFont, Brushes.Black, rectFarm3, sfFarm3)
                            End If
                            rectFarm3.X = intLeftMargin + 65
                            rectFarm3.Y = rectFarm3.Y + intCheckDetailHomeLine
                            C1PdfDocument1.DrawString(CType(drEmp(0)("ActiveEmployee"), Date).ToShortDateString() & "", DrawFont, Brushes.Black, rectFarm3, sfFarm3)
                            rectFarm3.X = intLeftMargin + 145
                            C1PdfDocument1.DrawString(CType(drEmp(0)("ActiveEmployee"), Date).ToShortDateString() & "", DrawFont, Brushes.Black, rectFarm3, sfFarm3)
                            rectFarm3.X = intLeftMargin + 335
                            C1PdfDocument1.DrawString(CType(C1FlexGrid1.Item(intRowIndex, 3), Date).ToShortDateString(), DrawFont, Brushes.Black, rectFarm3, sfFarm3)
                            rectFarm3.X = intLeftMargin + 475
                            If Not IsNothing(C1FlexGrid1.Item(intRowIndex, 4)) Then
                                C1PdfDocument1.DrawString(C1FlexGrid1.Item(intRowIndex, 4).ToString, DrawFont, Brushes.Black, rectFarm3, sfFarm3)
                            End If

                            ' Pay lines start at Y 88 and advance 15 per line, on the left half of
                            ' the stub.
                            rectFarm3.Y = intTopMargin + 70

                            Dim lstCheckPayInformationStruct = New List(Of CheckPayInformationStruct)
                            Dim blnMorePayLines As Boolean = False
                            Dim blnFirstDollar As Boolean = True
                            Dim IntLimitPayLines As Integer = 0
                            ' The flag that adds the two balance lines also lowers the limit,
                            ' keeping them clear of the list. With 8, the last pay line sits at Y
                            ' 193, above the balances at 208 and 218; with 10 it sits at 223, just
                            ' above the totals row at 228.
                            IntLimitPayLines = IIf(g_blnDefaultPrintVacationAndSickTimeOnChecks_Setup, 8, 10)

                            ' The helper fills lstCheckPayInformationStruct; when it returns False
                            ' no pay lines are drawn and the pay totals stay zero.
                            If NewGetPayInformation(lstCheckPayInformationStruct, _
                                                     dtEarningBalance, _
                                                     dtTimeCard, _
                                                     dtCodeEarning, _
                                                     C1FlexGrid1.Item(intRowIndex, 1).ToString, _
                                                     datFarm3, _
                                                     strCode, _
                                                     blnPrintPieceworkCheck) Then

                                ' True only when the list is longer than the limit; a list of
                                ' exactly the limit prints in full.
                                blnMorePayLines = IIf(lstCheckPayInformationStruct.Count > IntLimitPayLines, True, False)
                                For Each PayInfo As CheckPayInformationStruct In lstCheckPayInformationStruct
                                    ' The counter counts down from the limit for each item, drawn
                                    ' or not.
                                    IntLimitPayLines = IntLimitPayLines - 1

                                    ' With overflow the last available row becomes a marker. With
                                    ' limit 10 and 12 items, items 1 to 9 are drawn, item 10 puts
                                    ' a "$" in the code column at Y 223 and at Y 708, and items 10
                                    ' to 12 are not drawn, though they still count in the totals
                                    ' below.
                                    If (IntLimitPayLines < 1 And blnMorePayLines = True) Then
                                        If blnFirstDollar = True Then
                                            rectFarm3.X = intLeftMargin + intCodeCol
                                            C1PdfDocument1.DrawString("$", CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)
                                            ' Y is left 485 lower after the marker; nothing else
                                            ' is drawn in this loop after it, and the deduction
                                            ' section resets Y.
                                            rectFarm3.Y = rectFarm3.Y + intCheckDetailHomeLine
                                            C1PdfDocument1.DrawString("$", CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)
                                            blnFirstDollar = False
                                        End If
                                    Else

                                        rectFarm3.X = intLeftMargin + intCodeCol
                                        ' Descriptions of 16 characters or fewer print whole;
                                        ' longer ones are cut to their first 16 characters, so a
                                        ' 20-character description shows 16.
                                        If PayInfo._p1.Length < 17 Then
                                            C1PdfDocument1.DrawString(PayInfo._p1, (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                        Else
                                            C1PdfDocument1.DrawString(PayInfo._p1.Substring(0, 16), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                        End If

                                        ' Printed only when non-zero and padded to two digits, so
                                        ' 5 shows as "05". In piecework mode a non-zero _p6 is
                                        ' appended with two decimals, giving text like "05:
                                        ' 12.50".
                                        If PayInfo._p2 <> 0 Then
                                            rectFarm3.X = intLeftMargin + intDateCol
                                            If blnPrintPieceworkCheck And PayInfo._p6 <> 0 Then
                                                C1PdfDocument1.DrawString(Format(PayInfo._p2, "00") & ": " & FormatNumber(PayInfo._p6, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)
                                            Else
                                                C1PdfDocument1.DrawString(Format(PayInfo._p2, "00"), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                            End If
                                        End If

                                        ' In piecework mode the Then branch is empty, so _p3 is
                                        ' not printed on the line, although it is still added to
                                        ' dblTotalGross.
                                        If PayInfo._p3 <> 0 Then
                                            rectFarm3.X = intLeftMargin + intNumberCol
                                            If blnPrintPieceworkCheck And PayInfo._p3 <> 0 Then
                                            Else
                                                C1PdfDocument1.DrawString(PayInfo._p3, (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                            End If
                                        End If

                                        ' _p4 is printed with two decimals only when non-zero,
                                        ' while _p5 is printed always, so a zero amount still
                                        ' shows "0.00".
                                        If PayInfo._p4 <> 0 Then
                                            rectFarm3.X = intLeftMargin + intOTCol
                                            C1PdfDocument1.DrawString(Format(PayInfo._p4, "0.00"), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                        End If

                                        rectFarm3.X = intLeftMargin + intGrossCol
                                        C1PdfDocument1.DrawString(Format(PayInfo._p5, "0.00"), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)

                                        ' Saves the top copy's Y so that, after the lower copy is
                                        ' drawn at Y + 485, the cursor returns and steps down 15
                                        ' for the next line.
                                        intLine = rectFarm3.Y

                                        rectFarm3.Y = rectFarm3.Y + intCheckDetailHomeLine

                                        rectFarm3.X = intLeftMargin + intCodeCol
                                        If PayInfo._p1.Length < 17 Then
                                            C1PdfDocument1.DrawString(PayInfo._p1, (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                        Else
                                            C1PdfDocument1.DrawString(PayInfo._p1.Substring(0, 16), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                        End If

                                        If PayInfo._p2 <> 0 Then
                                            rectFarm3.X = intLeftMargin + intDateCol
                                            If blnPrintPieceworkCheck And PayInfo._p6 <> 0 Then
                                                C1PdfDocument1.DrawString(Format(PayInfo._p2, "00") & ": " & FormatNumber(PayInfo._p6, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)
                                            Else
                                                C1PdfDocument1.DrawString(Format(PayInfo._p2, "00"), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                            End If
                                        End If
                                        If PayInfo._p3 <> 0 Then
                                            rectFarm3.X = intLeftMargin + intNumberCol
                                            If blnPrintPieceworkCheck And PayInfo._p3 <> 0 Then
                                            Else
                                                C1PdfDocument1.DrawString(PayInfo._p3, (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                            End If
                                        End If

                                        If PayInfo._p4 <> 0 Then
                                            rectFarm3.X = intLeftMargin + intOTCol
                                            C1PdfDocument1.DrawString(Format(PayInfo._p4, "0.00"), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                        End If
                                        rectFarm3.X = intLeftMargin + intGrossCol
                                        C1PdfDocument1.DrawString(Format(PayInfo._p5, "0.00"), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                        rectFarm3.Y = intLine
                                        rectFarm3.Y = rectFarm3.Y + 15
                                    End If

                                    ' Totals are added for every item, including those dropped by
                                    ' the overflow marker, so the totals row can exceed the sum of
                                    ' the visible lines.
                                    dblTotalGross = dblTotalGross + PayInfo._p3
                                    dblTotalEmer = dblTotalEmer + PayInfo._p4
                                    dblTotalHoliday = dblTotalHoliday + PayInfo._p5
                                Next
                            End If

                            ' Deductions restart at the same Y 88 as the pay lines but in the
                            ' right-hand columns at X 345, 445 and 520, so the two lists run side
                            ' by side.
                            rectFarm3.Y = intTopMargin + 70

                            Dim lstDeductionRecord = New List(Of CheckDedInformationStruct)
                            ' Deduction lines have no row limit, unlike the pay lines, and the
                            ' helper is given the earning code table.
                            If NewGetDeductionInformation(lstDeductionRecord, _
                                        dtDeductionDetail, _
                                        dtDeductionBalance, _
                                        dtCodeEarning, _
                                        C1FlexGrid1.Item(intRowIndex, 1).ToString, _
                                        datFarm3, _
                                        strCode) Then

                                For Each DedInfo As CheckDedInformationStruct In lstDeductionRecord
                                    rectFarm3.X = intLeftMargin + intClassifCol

                                    If DedInfo._p1.Length < 17 Then
                                        C1PdfDocument1.DrawString(DedInfo._p1, (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                    Else
                                        C1PdfDocument1.DrawString(DedInfo._p1.Substring(0, 16), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                    End If

                                    ' The middle deduction value is printed only when non-zero,
                                    ' while the amount at intEmerCol is printed always with two
                                    ' decimals.
                                    If DedInfo._p2 <> 0 Then
                                        rectFarm3.X = intLeftMargin + intStateCol
                                        C1PdfDocument1.DrawString(Format(DedInfo._p2, "@"), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                    End If

                                    rectFarm3.X = intLeftMargin + intEmerCol
                                    C1PdfDocument1.DrawString(Format(DedInfo._p3, "0.00"), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)

                                    ' Same save-draw-restore pattern as the pay lines: the top
                                    ' copy at Y, the lower copy at Y + 485, then back to Y + 15.
                                    intLine = rectFarm3.Y

                                    rectFarm3.Y = rectFarm3.Y + intCheckDetailHomeLine

                                    rectFarm3.X = intLeftMargin + intClassifCol
                                    If DedInfo._p1.Length < 17 Then
                                        C1PdfDocument1.DrawString(DedInfo._p1, (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                    Else
                                        C1PdfDocument1.DrawString(DedInfo._p1.Substring(0, 16), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                    End If
                                    If DedInfo._p2 <> 0 Then
                                        rectFarm3.X = intLeftMargin + intStateCol
                                        C1PdfDocument1.DrawString(Format(DedInfo._p2, "@"), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                    End If

                                    rectFarm3.X = intLeftMargin + intEmerCol
                                    C1PdfDocument1.DrawString(Format(DedInfo._p3, "0.00"), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                    rectFarm3.Y = intLine
                                    rectFarm3.Y = rectFarm3.Y + 15

                                    ' dblTotalOT sums the deduction amounts and is subtracted from
                                    ' dblTotalHoliday to give the net printed on both stubs.
                                    dblTotal = dblTotal + DedInfo._p2
                                    dblTotalOT = dblTotalOT + DedInfo._p3
                                Next
                            End If

                            ' Filled by PayStub_VacationAndSickTimeCalculation; only the two
                            ' monthly totals are printed, through ConvertMinutesToHours, so they
                            ' hold minutes.
                            Dim decVacationEarningTotal As Integer = 0
                            Dim decVacationTimeCornerTotal As Integer = 0
                            Dim decSickTimeEarningTotal As Integer = 0
                            Dim decSickTimeCornerTotal As Integer = 0
                            Dim decOvertimeEarningTotal As Integer = 0
                            Dim decOvertimeCornerTotal As Integer = 0
                            Dim decMonthlyVacationTotal As Integer = 0
                            Dim decMonthlySickTimeTotal As Integer = 0

                            ' The same global flag chose the 8-line pay limit, so the balance
                            ' lines and the shorter list always appear together.
                            If g_blnDefaultPrintVacationAndSickTimeOnChecks_Setup Then
                                PayStub_VacationAndSickTimeCalculation(dtEarningDetail, _
                                                                dtEarningBalanceYTD, _
                                                                dtCodeDeduction, _
                                                                dtEarningBalanceBeginning, _
                                                                dtEmployeeAccrual, _
                                                                dtEmployee, _
                                                                C1FlexGrid1.Item(intRowIndex, 1).ToString, _
                                                                datFarm3, _
                                                                strCode, _
                                                                decMonthlyVacationTotal, _
                                                                decMonthlySickTimeTotal, _
                                                                decSickTimeEarningTotal, _
                                                                decSickTimeCornerTotal, _
                                                                decOvertimeEarningTotal, _
                                                                decOvertimeCornerTotal)

                                ' Top-copy balances sit at Y 208 and 218, label at X 25 and value
                                ' at X 115. blnPrintPTO switches only the vacation label between
                                ' Ending and Beginning; the value is the same number either way.
                                rectFarm3.Y = intTopMargin + 190
                                rectFarm3.X = intLeftMargin
                                If blnPrintPTO Then
                                    C1PdfDocument1.DrawString("Ending Balance Vacation", (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                Else
                                    C1PdfDocument1.DrawString("Beginning Balance Vacation", (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                End If
                                rectFarm3.X = intLeftMargin + intDateCol
                                C1PdfDocument1.DrawString(ConvertMinutesToHours(decMonthlyVacationTotal, False), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)

                                rectFarm3.Y = intTopMargin + 200
                                rectFarm3.X = intLeftMargin
                                C1PdfDocument1.DrawString("Ending Balance Sick Time", (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                rectFarm3.X = intLeftMargin + intDateCol
                                C1PdfDocument1.DrawString(ConvertMinutesToHours(decMonthlySickTimeTotal, False), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                            End If

                            ' Totals row at Y 228. dblTotalGross is passed as a Decimal with no
                            ' format string and is drawn only when non-zero, so 40 shows as "40";
                            ' the other totals always show two decimals, e.g. "0.00".
                            rectFarm3.Y = intTopMargin + 210
                            If dblTotalGross <> 0 Then
                                rectFarm3.X = intLeftMargin + intNumberCol
                                C1PdfDocument1.DrawString(dblTotalGross, (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                            End If
                            rectFarm3.Y = intTopMargin + 210
                            rectFarm3.X = intLeftMargin + intOTCol
                            C1PdfDocument1.DrawString(Format(dblTotalEmer, "0.00"), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                            rectFarm3.X = intLeftMargin + intGrossCol
                            C1PdfDocument1.DrawString(Format(dblTotalHoliday, "0.00"), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                            rectFarm3.X = intLeftMargin + intStateCol
                            C1PdfDocument1.DrawString(Format(dblTotal, "0.00"), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                            rectFarm3.X = intLeftMargin + intEmerCol
                            C1PdfDocument1.DrawString(Format(dblTotalOT, "0.00"), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                            ' Y becomes 713, the lower copy's totals row, which is 228 + 485.
                            rectFarm3.Y = rectFarm3.Y + intCheckDetailHomeLine

                            If g_blnDefaultPrintVacationAndSickTimeOnChecks_Setup Then
                                ' Stepping back 20 puts the lower balances at 693 and 703,
                                ' matching the top copy's 208 and 218 plus 485, and the two +10
                                ' steps return Y to 713 for the totals.
                                rectFarm3.Y = rectFarm3.Y - 20
                                rectFarm3.X = intLeftMargin
                                If blnPrintPTO Then
                                    C1PdfDocument1.DrawString("Ending Balance Vacation", (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                Else
                                    C1PdfDocument1.DrawString("Beginning Balance Vacation", (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                End If

                                rectFarm3.X = intLeftMargin + intDateCol
                                C1PdfDocument1.DrawString(ConvertMinutesToHours(decMonthlyVacationTotal, False), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                rectFarm3.Y = rectFarm3.Y + 10

                                rectFarm3.X = intLeftMargin
                                C1PdfDocument1.DrawString("Ending Balance Sick Time", (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                rectFarm3.X = intLeftMargin + intDateCol
                                C1PdfDocument1.DrawString(ConvertMinutesToHours(decMonthlySickTimeTotal, False), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                                rectFarm3.Y = rectFarm3.Y + 10
                            End If

                            ' Lower-copy totals at Y 713, using the same formats and zero rule as
                            ' the top copy.
                            If dblTotalGross <> 0 Then
                                rectFarm3.X = intLeftMargin + intNumberCol
                                C1PdfDocument1.DrawString(dblTotalGross, (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                            End If

                            rectFarm3.X = intLeftMargin + intOTCol
                            C1PdfDocument1.DrawString(Format(dblTotalEmer, "0.00"), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                            rectFarm3.X = intLeftMargin + intGrossCol
                            C1PdfDocument1.DrawString(Format(dblTotalHoliday, "0.00"), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                            rectFarm3.X = intLeftMargin + intStateCol
                            C1PdfDocument1.DrawString(Format(dblTotal, "0.00"), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)
                            rectFarm3.X = intLeftMargin + intEmerCol
                            C1PdfDocument1.DrawString(Format(dblTotalOT, "0.00"), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)

                            ' SSN line at Y 238, X 100.
                            rectFarm3.Y = intTopMargin + 220
                            rectFarm3.X = intLeftMargin + 75

                            Dim objMSM As New WELSANOR.MainSecurityManager

                            ' When blnSuppressSSN is set, nothing is drawn in the SSN spot;
                            ' otherwise the stored value is decrypted with g_MSGText and only "XX"
                            ' plus its last four characters is drawn, so a nine-character value
                            ' ending 6789 shows "XX6789".
                            If blnSuppressSSN Then
                            Else
                                If drEmployee2.Length Then
                                    strPayrollNote = objMSM.StringDecrypt(drEmployee2(0)("SSN"), g_MSGText)
                                    C1PdfDocument1.DrawString("XX" + (Right(strPayrollNote, 4)), CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)
                                End If
                            End If
                            ' NonResidentAlien comes from the payroll row; a DBNull value counts
                            ' as not set, and True adds the label at X 200 on this line.
                            If Not IsDBNull(drEmp(0)("NonResidentAlien")) Then
                                If CType(drEmp(0)("NonResidentAlien"), Boolean) Then
                                    rectFarm3.X = intLeftMargin + 175
                                    C1PdfDocument1.DrawString("NON RESIDENT ALIEN", CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)
                                End If
                            End If
                            rectFarm3.X = intLeftMargin + intStateCol
                            ' Grid column 7 is shown as the check amount at X 445, and
                            ' dblTotalHoliday - dblTotalOT as the net at X 520. For example,
                            ' 1200.00 minus 250.50 prints "$949.50".
                            C1PdfDocument1.DrawString(Format(C1FlexGrid1.Item(intRowIndex, 7), "$0.00"), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)

                            rectFarm3.X = intLeftMargin + intEmerCol
                            C1PdfDocument1.DrawString(Format(dblTotalHoliday - dblTotalOT, "$#0.00"), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)

                            ' The lower stub's SSN and amount line at Y 723 repeats the same
                            ' content as the line at 238.
                            rectFarm3.Y = rectFarm3.Y + intCheckDetailHomeLine
                            rectFarm3.X = intLeftMargin + 75
                            If blnSuppressSSN Then
                            Else
                                If drEmployee2.Length Then
                                    strPayrollNote = objMSM.StringDecrypt(drEmployee2(0)("SSN"), g_MSGText)
                                    C1PdfDocument1.DrawString("XX" + (Right(strPayrollNote, 4)), CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)
                                End If
                            End If

                            If Not IsDBNull(drEmp(0)("NonResidentAlien")) Then
                                If CType(drEmp(0)("NonResidentAlien"), Boolean) Then
                                    rectFarm3.X = intLeftMargin + 175
                                    C1PdfDocument1.DrawString("NON RESIDENT ALIEN", CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)
                                End If
                            End If
                            rectFarm3.X = intLeftMargin + intStateCol
                            C1PdfDocument1.DrawString(Format(C1FlexGrid1.Item(intRowIndex, 7), "$0.00"), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)

                            rectFarm3.X = intLeftMargin + intEmerCol
                            C1PdfDocument1.DrawString(Format(dblTotalHoliday - dblTotalOT, "$#0.00"), (CheckDateFont), Brushes.Black, rectFarm3, sfFarm3)

                            ' Check body address block from the engagement row: rows at Y 283,
                            ' 293, 303, 313 and 323, with the left column at X 25 and the right at
                            ' X 320; grid column 4 is repeated at X 500 on the Y 303 row.
                            rectFarm3.Y = intTopMargin + 265
                            rectFarm3.X = intLeftMargin + 295

                            C1PdfDocument1.DrawString(drEE(0)("Address01").ToString + "", CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)
                            rectFarm3.Y = intTopMargin + 275
                            rectFarm3.X = intLeftMargin
                            C1PdfDocument1.DrawString(drEE(0)("Name").ToString + "", NameFont, Brushes.Black, rectFarm3, sfFarm3)

                            rectFarm3.X = intLeftMargin + 295

                            C1PdfDocument1.DrawString(drEE(0)("Address02").ToString + "", CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)
                            rectFarm3.Y = intTopMargin + 285
                            rectFarm3.X = intLeftMargin

                            C1PdfDocument1.DrawString(drEE(0)("City").ToString + "", CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)

                            rectFarm3.X = intLeftMargin + 295
                            C1PdfDocument1.DrawString(drEE(0)("StateCode").ToString + "", CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)

                            rectFarm3.X = intLeftMargin + 475
                            If Not IsNothing(C1FlexGrid1.Item(intRowIndex, 4)) Then
                                C1PdfDocument1.DrawString(C1FlexGrid1.Item(intRowIndex, 4).ToString, DrawFont, Brushes.Black, rectFarm3, sfFarm3)
                            End If

                            rectFarm3.Y = intTopMargin + 295
                            rectFarm3.X = intLeftMargin

                            C1PdfDocument1.DrawString(drEE(0)("Address01").ToString + "", CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)
                            rectFarm3.X = intLeftMargin + 295
                            C1PdfDocument1.DrawString(drEE(0)("Address02").ToString + "", CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)
                            rectFarm3.Y = intTopMargin + 305
                            rectFarm3.X = intLeftMargin
                            C1PdfDocument1.DrawString(drEE(0)("City").ToString + "", CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)
                            rectFarm3.X = intLeftMargin + 295
                            C1PdfDocument1.DrawString(drEE(0)("StateCode").ToString + "", CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)
                            ' Y 343 is the written amount line, and Y 363 carries the check date
                            ' and the amount box.
                            rectFarm3.Y = intTopMargin + 325

                            ' A non-resident alien row gets fixed text in place of the amount in
                            ' words and in the amount box, and the box text is the same whatever
                            ' blnPrintDollarSign is.
                            If Not IsDBNull(drEmp(0)("NonResidentAlien")) Then
                                If CType(drEmp(0)("NonResidentAlien"), Boolean) Then

                                    rectFarm3.X = intLeftMargin + 55
                                    C1PdfDocument1.DrawString("Pay ********** and no 100 cents", DrawFont, Brushes.Black, rectFarm3, sfFarm3)

                                    rectFarm3.Y = intTopMargin + 345
                                    rectFarm3.X = intLeftMargin + 335
                                    C1PdfDocument1.DrawString(CType(C1FlexGrid1.Item(intRowIndex, 3), Date).ToShortDateString(), DrawFont, Brushes.Black, rectFarm3, sfFarm3)
                                    rectFarm3.X = intLeftMargin + 455
                                    If blnPrintDollarSign Then
                                        C1PdfDocument1.DrawString("EXACTLY NO CENTS", DrawFont, Brushes.Black, rectFarm3, sfFarm3)
                                    Else
                                        C1PdfDocument1.DrawString("EXACTLY NO CENTS", DrawFont, Brushes.Black, rectFarm3, sfFarm3)
                                    End If
                                Else
                                    rectFarm3.X = intLeftMargin + 55
                                    ' Val reads the leading number from the grid text, and
                                    ' ConvertNumberToStringInfo turns it into the written amount;
                                    ' strCheckNbr is reused here only as a scratch string.
                                    strCheckNbr = ConvertNumberToStringInfo(Val(C1FlexGrid1.Item(intRowIndex, 7)))
                                    C1PdfDocument1.DrawString(strCheckNbr, DrawFont, Brushes.Black, rectFarm3, sfFarm3)
                                    rectFarm3.Y = intTopMargin + 345
                                    rectFarm3.X = intLeftMargin + 335
                                    C1PdfDocument1.DrawString(CType(C1FlexGrid1.Item(intRowIndex, 3), Date).ToShortDateString(), DrawFont, Brushes.Black, rectFarm3, sfFarm3)
                                    rectFarm3.X = intLeftMargin + 455
                                    ' The amount box is "PAY" followed by asterisks and grid
                                    ' column 7 as text; blnPrintDollarSign only gives one asterisk
                                    ' fewer, and no dollar sign is added.
                                    If blnPrintDollarSign Then
                                        strCheckNbr = "PAY*********" + C1FlexGrid1.Item(intRowIndex, 7).ToString
                                        C1PdfDocument1.DrawString(strCheckNbr, DrawFont, Brushes.Black, rectFarm3, sfFarm3)
                                    Else
                                        strCheckNbr = "PAY**********" + C1FlexGrid1.Item(intRowIndex, 7).ToString
                                        C1PdfDocument1.DrawString(strCheckNbr, DrawFont, Brushes.Black, rectFarm3, sfFarm3)
                                    End If
                                End If
                            Else
                                ' Rows with NonResidentAlien False or DBNull take this path, which
                                ' draws the same written amount, date and amount box as the False
                                ' branch above.
                                rectFarm3.X = intLeftMargin + 55
                                strCheckNbr = ConvertNumberToStringInfo(Val(C1FlexGrid1.Item(intRowIndex, 7)))
                                C1PdfDocument1.DrawString(strCheckNbr, DrawFont, Brushes.Black, rectFarm3, sfFarm3)

                                rectFarm3.Y = intTopMargin + 345
                                rectFarm3.X = intLeftMargin + 335
                                C1PdfDocument1.DrawString(CType(C1FlexGrid1.Item(intRowIndex, 3), Date).ToShortDateString(), DrawFont, Brushes.Black, rectFarm3, sfFarm3)

                                rectFarm3.X = intLeftMargin + 455
                                If blnPrintDollarSign Then
                                    strCheckNbr = "PAY*********" + C1FlexGrid1.Item(intRowIndex, 7).ToString
                                    C1PdfDocument1.DrawString(strCheckNbr, DrawFont, Brushes.Black, rectFarm3, sfFarm3)
                                Else
                                    strCheckNbr = "PAY**********" + C1FlexGrid1.Item(intRowIndex, 7).ToString
                                    C1PdfDocument1.DrawString(strCheckNbr, DrawFont, Brushes.Black, rectFarm3, sfFarm3)
                                End If
                            End If

                            ' When no Employee master row matches, the mailing address and the
                            ' SetupPay payer lines are both left off.
                            If drEmployee2.Length Then
                                rectFarm3.X = intLeftMargin + 60
                                rectFarm3.Y = intTopMargin + 385
                                ' Address01, Address02 and City are joined with single spaces on
                                ' one line at Y 403, X 85.
                                C1PdfDocument1.DrawString(drEmployee2(0)("Address01") & " " & drEmployee2(0)("Address02") & " " & drEmployee2(0)("City"), DrawFont, Brushes.Black, rectFarm3, sfFarm3)

                                ' SetupPay rows are matched where VendorNumber equals the employee
                                ' Code, written into the filter with no quotes.
                                strFilter = "VendorNumber =" & drEmployee2(0)("Code")

                                Dim drVendor() As DataRow = dtSetupPay.Select(strFilter)

                                If drVendor.Length Then
                                    rectFarm3.Y = intTopMargin + 395
                                    C1PdfDocument1.DrawString(drVendor(0)("NameOnPayCheck") & "", CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)

                                    ' A non-empty NameBelowOnPayCheck decides whether
                                    ' NameOnPayCheck2 gets its own line at Y 423, which pushes the
                                    ' street line from 423 down to 433.
                                    strCheckNbr = drVendor(0)("NameBelowOnPayCheck") & ""
                                    If strCheckNbr.Length > 0 Then
                                        rectFarm3.Y = intTopMargin + 405
                                        C1PdfDocument1.DrawString(drVendor(0)("NameOnPayCheck2") & "", CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)
                                        rectFarm3.Y = intTopMargin + 415
                                        ' Only the first five characters of StateAndZipOnPayCheck
                                        ' are printed after the street and city.
                                        C1PdfDocument1.DrawString(drVendor(0)("StreetOnPayCheck") & " " & drVendor(0)("CityOnPayCheck") & " " & Mid(drVendor(0)("StateAndZipOnPayCheck"), 1, 5), CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)
                                    Else
                                        rectFarm3.Y = intTopMargin + 405
                                        C1PdfDocument1.DrawString(drVendor(0)("StreetOnPayCheck") & " " & drVendor(0)("CityOnPayCheck") & " " & Mid(drVendor(0)("StateAndZipOnPayCheck"), 1, 5), CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)
                                    End If
                                End If
                            End If

                            rectFarm3.X = intLeftMargin + 20
                            rectFarm3.Y = intTopMargin + 430
                            ' The caller's memo is drawn at Y 448, X 45 on every check, the same
                            ' text for each employee.
                            C1PdfDocument1.DrawString(strMemo, CheckDateFont, Brushes.Black, rectFarm3, sfFarm3)

                            ' Set only after a complete stub, so rows skipped for missing payroll
                            ' or engagement records never cause a blank page.
                            blnPrintedEmployeePayStub = True
                        End If
                    End If
                End If
            Next intRowIndex

            ' Saved once after all rows; with no printable row the file holds just the first page
            ' with its background and signature.
            C1PdfDocument1.Save(PDFFile)

            ' The Finally block deletes PDFFile as soon as this call returns.
            StartAndWaitProcess(PDFFile)
        Catch ex As Exception
            ' Any failure inside the Try, including one on a single row, stops the whole run with
            ' this message, and the caller gets a normal return.
            MsgBox("PrintPayrollChecks Problem - " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs on success and failure alike. The image is disposed before its backing stream,
            ' and the temporary PDF is removed whenever it exists.
            If DrawFont IsNot Nothing Then DrawFont.Dispose()
            If CheckDateFont IsNot Nothing Then CheckDateFont.Dispose()
            If NameFont IsNot Nothing Then NameFont.Dispose()
            If NoteFont IsNot Nothing Then NoteFont.Dispose()
            If objImageSignature IsNot Nothing Then objImageSignature.Dispose()
            If stream IsNot Nothing Then stream.Dispose()
            If File.Exists(PDFFile) Then
                My.Computer.FileSystem.DeleteFile(PDFFile)
            End If
        End Try
    End Sub

#End Region


End Module
