' Builds one PDF of pay stubs from the visible rows of a grid, then saves it, passes it to
' StartAndWaitProcess and deletes it. Every lookup table is loaded once before the loop, and each
' employee's rows are then picked in memory with DataTable.Select. Each printed stub has a header,
' earnings rows on the left and deductions rows on the right. Running totals feed a footer at
' fixed heights, which also holds optional vacation and sick time, a masked social security
' number, a direct deposit notice and the net amount. Any exception stops the whole batch and is
' shown in a message box.
Imports WELSANOR
Imports System.IO

Partial Module Module_PrintChecks

#Region "Print Check Stubs Non C1"

    ''' <summary>
    ''' Each stub shares one moving rectangle as a drawing cursor. For every visible grid row,
    ''' totals are reset, the header is drawn, the earnings and deduction lists are drawn from the
    ''' same starting height, and the footer is drawn at absolute heights. The grid supplies the
    ''' employee ID (column 1), a date (3), text (4), a header value (5), an optional override for
    ''' the address line (6) and a footer amount (7).
    ''' </summary>
    Friend Sub NewPrintPayStubFormatOne(ByRef C1PdfDocument1 As C1.C1Pdf.C1PdfDocument, _
    ByVal C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid, _
    ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal blnPrintPTO As Boolean, _
    ByVal strFont As String, ByVal blnPrintPieceworkCheck As Boolean, ByVal blnSuppressSSN As Boolean)

        Dim strTestReverseChecksFileName As String

        Dim lngFirstColumn As Integer
        Dim lngSecondColumn As Integer
        Dim lngThirdColumn As Integer
        Dim lngFourthColumn As Integer
        Dim lngFifthColumn As Integer
        Dim lngSixthColumn As Integer
        Dim lngSeventhColumn As Integer
        Dim lngEighthColumn As Integer

        Dim dblTotalP3 As Decimal
        Dim dblTotalP4 As Decimal
        Dim dblTotalP5 As Decimal
        Dim dblTotalP6 As Decimal
        Dim dblTotalP7 As Decimal

        Dim strCheckLogoPath As String
        Dim imgCheckLogo As Image

        C1PdfDocument1.Clear()

        ' The file name is the same on every run, so each run overwrites the previous file in this
        ' company's folder.
        Dim strPdfPath As String = g_strDatabasePath & g_strMyCompanyID & "\PayrollDetailPDF"
        strTestReverseChecksFileName = strPdfPath & "\PayrollDetail.pdf"

        strCheckLogoPath = "WindowsApplication_PR.Check_Logo.png"

        ' Column offsets below are added to the 25-point left margin. For example, the first
        ' column lands at X 30, the fifth at 275, the sixth at 345 and the eighth at 520.
        Dim lngLeftMargin As Integer = 25
        Dim lngTopMargin As Integer = 13

        lngFirstColumn = 5
        lngSecondColumn = 90
        lngThirdColumn = 135
        lngFourthColumn = 175
        lngFifthColumn = 250
        lngSixthColumn = 320
        lngSeventhColumn = 420
        lngEighthColumn = 495

        dblTotalP3 = 0
        dblTotalP4 = 0
        dblTotalP5 = 0
        dblTotalP6 = 0
        dblTotalP7 = 0

        Dim strSocial As String = String.Empty

        ' January 1 of datFirstDay's year, which is the start of the year-to-date range used by
        ' the queries below.
        Dim datLastYear As Date = "01/01/" & datFirstDay.Year

        'Print Checks
        If Not Len(strCheckLogoPath) = 0 Then
            ' The logo is an embedded resource drawn across the whole page before any text, so it
            ' sits behind the stub as a background.
            Dim s1 As Stream = Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(strCheckLogoPath)
            imgCheckLogo = Image.FromStream(s1)
            C1PdfDocument1.DrawImage(imgCheckLogo, C1PdfDocument1.PageRectangle)
        End If

        Try
            Dim strFilter As String = String.Empty
            Dim strSQL As String = String.Empty

            ' These tables are loaded without a date filter. All tables are read once here so the
            ' per-employee loop only does in-memory Select calls.
            strSQL = "SELECT * FROM TimeCards"
            Dim dtTimeCards As DataTable = QueryDatabaseForTable("TimeCards", strSQL)

            strSQL = "SELECT * FROM Checks"
            Dim dtChecks As DataTable = QueryDatabaseForTable("Checks", strSQL)

            ' The date literals are written as yyyy-MM-dd, so the database reads them the same way
            ' whatever the current culture. Pay, deductions, piecework, frequency, vacation and
            ' sick rows run from January 1 through datLastDay, while employees are limited to
            ' datFirstDay through datLastDay.
            strSQL = "SELECT * FROM Pay WHERE Pay.PAY_CheckDate BETWEEN '" & datLastYear.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' And '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"
            Dim dtPay As DataTable = QueryDatabaseForTable("Pay", strSQL)

            strSQL = "SELECT * FROM Deductions WHERE Deductions.DED_CheckDate BETWEEN '" & datLastYear.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' And '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"
            Dim dtDeduction As DataTable = QueryDatabaseForTable("Deductions", strSQL)

            strSQL = "SELECT * FROM Employees WHERE Employees.E_LatestCheckDate BETWEEN '" & datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' And '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"
            Dim dtEmployees As DataTable = QueryDatabaseForTable("Employees", strSQL)

            strSQL = "SELECT * FROM Piecework_Grid WHERE Piecework_Grid.PG_CheckDate BETWEEN '" & datLastYear.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' And '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"
            Dim dtPiecework_Grid As DataTable = QueryDatabaseForTable("Piecework_Grid", strSQL)

            strSQL = "SELECT * FROM Freq_Pay_Deds WHERE Freq_Pay_Deds.FPD_CheckDate BETWEEN '" & datLastYear.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' And '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"
            Dim dtFrPayDedType As DataTable = QueryDatabaseForTable("Freq_Pay_Deds", strSQL)

            strSQL = "SELECT * FROM Vacations WHERE Vacations.VAC_CheckDate BETWEEN '" & datLastYear.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' And '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"
            Dim dtVacation As DataTable = QueryDatabaseForTable("Vacations", strSQL)

            strSQL = "SELECT * FROM Sick WHERE Sick.SCK_CheckDate BETWEEN '" & datLastYear.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' And '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"
            Dim dtSick As DataTable = QueryDatabaseForTable("Sick", strSQL)

            strSQL = "SELECT * FROM Pay_Rates"
            Dim dtPayRates As DataTable = QueryDatabaseForTable("Pay_Rates", strSQL)

            strSQL = "SELECT * FROM Client_DeductionTypes"
            Dim dtClientDedType As DataTable = QueryDatabaseForTable("Client_DeductionTypes", strSQL)

            strSQL = "SELECT * FROM Hours"
            Dim dtHours As DataTable = QueryDatabaseForTable("Hours", strSQL)

            strSQL = "SELECT * FROM Pay_Codes"
            Dim dtPayCodes As DataTable = QueryDatabaseForTable("Pay_Codes", strSQL)

            ' The 11-point fonts are used for header fields and the bold one for the second
            ' address line. The 9-point font is used for every stub line and total.
            Dim ft As New Font(strFont, 11)
            Dim ft9pt As New Font(strFont, 9)
            Dim bf As New Font(strFont, 11, FontStyle.Bold)
            Dim itFont As New Font(strFont, 11, FontStyle.Italic)

            Dim dblRatePer As Decimal = 0
            Dim strName As String = String.Empty
            ' r serves as the cursor for the whole page. Each string is drawn into a band 1000
            ' wide and 25 high, and with LineAlignment set to Center the text sits about 12.5
            ' points below r.Y.
            Dim r As RectangleF = C1PdfDocument1.PageRectangle

            Dim sf As StringFormat
            sf = New StringFormat()
            Dim bp_EmployeeID As String
            Dim bp_CheckDate As Date
            Dim blnNewPage As Boolean = False
            Dim rowChecks() As DataRow
            Dim rowTimeCard() As DataRow
            Dim rowEmployees() As DataRow

            ' Row 0 is the grid's header row, so the loop starts at 1. Hidden rows are skipped, so
            ' filtering the grid decides which stubs print.
            For lngX As Integer = 1 To C1FlexGrid1.Rows.Count - 1
                If C1FlexGrid1.Rows(lngX).Visible = True Then
                    ' Totals are per stub and must be cleared here, or one employee's earnings
                    ' would carry into the next footer.
                    dblTotalP3 = 0
                    dblTotalP4 = 0
                    dblTotalP5 = 0
                    dblTotalP6 = 0
                    dblTotalP7 = 0

                    ' The ID is concatenated without quotes, so it must read as a number literal.
                    ' Any other value makes Select throw, and the Catch below then ends the whole
                    ' run.
                    strFilter = "E_EmployeeID" & " = " & C1FlexGrid1(lngX, 1).ToString
                    rowEmployees = dtEmployees.Select(strFilter)
                    If Not rowEmployees.Length = 0 Then
                        bp_EmployeeID = CStr(rowEmployees(0).Item("E_EmployeeID"))
                        ' This latest check date, rather than the grid date, is the date handed to
                        ' the pay, deduction and time lookups.
                        bp_CheckDate = CDate(rowEmployees(0).Item("E_LatestCheckDate"))

                        strFilter = "CH_EmployeeID" & " = " & rowEmployees(0).Item("CH_EmployeeID")
                        rowChecks = dtChecks.Select(strFilter)
                        ' Employees with no Checks row are skipped before anything is drawn, and
                        ' blnNewPage is left unchanged so no blank page appears.
                        If rowChecks.Length = 0 Then Continue For

                        strFilter = "TC_EmployeeID" & " = " & bp_EmployeeID
                        rowTimeCard = dtTimeCards.Select(strFilter)

                        If Not rowChecks.Length = 0 Then
                            ' The first stub uses the page that already has the logo. Each later
                            ' stub starts a new page and redraws the logo, because every page
                            ' needs its own background.
                            If blnNewPage = True Then
                                C1PdfDocument1.NewPage()
                                If Not Len(strCheckLogoPath) = 0 Then
                                    Dim s1 As Stream = Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(strCheckLogoPath)
                                    imgCheckLogo = Image.FromStream(s1)
                                    C1PdfDocument1.DrawImage(imgCheckLogo, C1PdfDocument1.PageRectangle)
                                    imgCheckLogo.Dispose()
                                    s1.Dispose()
                                End If
                            End If

                            ' Header trace: the first address line is drawn at Y 13, the next two
                            ' at 23, the fourth at 33, the grid or time-card line at 45 and the
                            ' date line at 59.
                            r = New RectangleF(lngLeftMargin, lngTopMargin, 1000, 25)
                            sf.LineAlignment = StringAlignment.Center
                            sf.Alignment = StringAlignment.Near

                            r.X = 450
                            C1PdfDocument1.DrawString(rowChecks(0).Item("CH_Address1").ToString & "", ft9pt, Brushes.Black, r, sf)
                            r.Y = r.Y + 10
                            r.X = lngLeftMargin
                            C1PdfDocument1.DrawString(rowChecks(0).Item("CH_Address2").ToString & "", bf, Brushes.Black, r, sf)
                            r.X = 450
                            C1PdfDocument1.DrawString(rowChecks(0).Item("CH_Address3").ToString & "", ft9pt, Brushes.Black, r, sf)
                            r.Y = r.Y + 10
                            C1PdfDocument1.DrawString(rowChecks(0).Item("CH_Address4").ToString & "", ft9pt, Brushes.Black, r, sf)
                            r.X = 105
                            r.Y = r.Y + 12
                            ' A non-blank grid column 6 takes priority. Otherwise the first
                            ' time-card address is used, and if neither exists the line stays
                            ' empty.
                            If C1FlexGrid1(lngX, 6).ToString.Trim.Length > 0 Then
                                C1PdfDocument1.DrawString(C1FlexGrid1(lngX, 6).ToString, ft, Brushes.Black, r, sf)
                            ElseIf Not rowTimeCard.Length = 0 Then
                                'print employee address if initiated from grid
                                C1PdfDocument1.DrawString(rowTimeCard(0).Item("TC_Address1").ToString & "", ft, Brushes.Black, r, sf)
                            End If
                            r.X = 360
                            C1PdfDocument1.DrawString(C1FlexGrid1(lngX, 5).ToString, ft, Brushes.Black, r, sf)

                            r.X = 85
                            r.Y = r.Y + 14
                            C1PdfDocument1.DrawString(CDate(rowEmployees(0).Item("CH_LastPayDate")).ToShortDateString, ft, Brushes.Black, r, sf)
                            r.X = 170
                            C1PdfDocument1.DrawString(CDate(rowEmployees(0).Item("CH_LastCheckDate")).ToShortDateString, ft, Brushes.Black, r, sf)
                            r.X = 360
                            C1PdfDocument1.DrawString(CDate(C1FlexGrid1(lngX, 3)).ToShortDateString, ft, Brushes.Black, r, sf)
                            r.X = 500
                            If Not IsNothing(C1FlexGrid1(lngX, 4)) Then
                                C1PdfDocument1.DrawString(C1FlexGrid1(lngX, 4).ToString, ft, Brushes.Black, r, sf)
                            End If
                            ' The earnings rows start at Y 88, below the header.
                            r.Y = lngTopMargin + 75
                        End If

                        Dim blnEndOfYearAfterChecks As Boolean = False
                        Dim blnEndOfYearBeforeChecks As Boolean = True

                        Dim lngWholeDollarValue As Integer = 0

                        ' The setting that also controls the vacation and sick block chooses
                        ' between 8 and 10 here.
                        lngWholeDollarValue = IIf(g_blnDefaultPrintVacationAndSickTimeOnChecks_Setup = True, 8, 10)

                        Dim plist As New List(Of CheckPayInformationStruct)

                        ' Rows are drawn only when the lookup reports True. Otherwise the earnings
                        ' area stays blank, but the zero totals are still printed in the footer.
                        If NewGetPayInformation(plist, dtPiecework_Grid, dtPay, dtClientDedType, C1FlexGrid1(lngX, 1).ToString, _
                                                bp_CheckDate, bp_EmployeeID, blnPrintPieceworkCheck) = True Then

                            For Each p As CheckPayInformationStruct In CType(plist, ICollection)
                                r.X = lngLeftMargin + lngFirstColumn
                                ' Labels longer than 16 characters are cut to their first 16. A
                                ' 20-character label prints its first 16, and one of exactly 16
                                ' prints whole.
                                If p._p1.Length < 17 Then
                                    C1PdfDocument1.DrawString(p._p1, ft9pt, Brushes.Black, r, sf)
                                Else
                                    C1PdfDocument1.DrawString(p._p1.Substring(0, 16), ft9pt, Brushes.Black, r, sf)
                                End If

                                ' Zero amounts are left blank rather than printed as 0.00.
                                If Not p._p2 = 0 Then
                                    r.X = lngLeftMargin + lngSecondColumn

                                    ' For piecework checks with a nonzero _p6, both values share
                                    ' the column, for example 12.50/3.00.
                                    If blnPrintPieceworkCheck = True And Not p._p6 = 0 Then
                                        C1PdfDocument1.DrawString(Format(p._p2, "0.00") & "/" & Format(p._p6, "0.00"), ft9pt, Brushes.Black, r, sf)
                                    Else
                                        C1PdfDocument1.DrawString(Format(p._p2, "0.00"), ft9pt, Brushes.Black, r, sf)
                                    End If

                                End If

                                If Not p._p3 = 0 Then
                                    r.X = lngLeftMargin + lngThirdColumn
                                    ' _p3 is printed with CStr and no fixed decimals, unlike the
                                    ' other columns.
                                    C1PdfDocument1.DrawString(CStr(p._p3), ft9pt, Brushes.Black, r, sf)
                                End If

                                If Not p._p4 = 0 Then
                                    r.X = lngLeftMargin + lngFourthColumn
                                    C1PdfDocument1.DrawString(Format(p._p4, "0.00"), ft9pt, Brushes.Black, r, sf)
                                End If

                                r.X = lngLeftMargin + lngFifthColumn
                                C1PdfDocument1.DrawString(Format(p._p5, "0.00"), ft9pt, Brushes.Black, r, sf)

                                ' Each row moves the cursor down 15 points, so row n sits at 88 +
                                ' 15 × (n − 1). For example, the third row is at Y 118.
                                r.Y = r.Y + 15

                                'Accumulate Current Earnings Totals
                                dblTotalP3 += p._p3
                                ' These sums become the footer figures at Y 710.
                                dblTotalP4 += p._p4
                                dblTotalP5 += p._p5
                            Next
                        End If

                        ' The cursor goes back to Y 88 so the deductions are drawn in their own
                        ' columns beside the earnings, starting level with the first earnings row.
                        r.Y = lngTopMargin + 75
                        Dim dlist As New List(Of CheckDedInformationStruct)

                        If NewGetDeductionInformation(dlist, dtFrPayDedType, dtDeduction, dtClientDedType, _
                                                C1FlexGrid1(lngX, 1).ToString, bp_CheckDate, bp_EmployeeID) = True Then

                            For Each p As CheckDedInformationStruct In CType(dlist, ICollection)
                                r.X = lngLeftMargin + lngSixthColumn
                                If p._p1.Length < 17 Then
                                    C1PdfDocument1.DrawString(p._p1, ft9pt, Brushes.Black, r, sf)
                                Else
                                    C1PdfDocument1.DrawString(p._p1.Substring(0, 16), ft9pt, Brushes.Black, r, sf)
                                End If
                                If Not p._p2 = 0 Then
                                    r.X = lngLeftMargin + lngSeventhColumn
                                    C1PdfDocument1.DrawString(Format(p._p2, "0.00"), ft9pt, Brushes.Black, r, sf)
                                End If
                                r.X = lngLeftMargin + lngEighthColumn
                                C1PdfDocument1.DrawString(Format(p._p3, "0.00"), ft9pt, Brushes.Black, r, sf)

                                r.Y = r.Y + 15

                                ' A deduction's _p2 is totalled under the seventh column and its
                                ' _p3 under the eighth, and the eighth total is later subtracted
                                ' for the net.
                                dblTotalP6 += p._p2
                                dblTotalP7 += p._p3

                            Next
                        End If

                        ' These locals start at zero, so if the vacation and sick block below is
                        ' skipped, nothing from them is printed.
                        Dim lngBP_PreviousVacationBalance As Integer = 0
                        Dim lngBP_PreviousSickBalance As Integer = 0
                        Dim lngBP_PreviousVacationAccrued As Integer = 0
                        Dim lngBP_PreviousVacationPayed As Integer = 0
                        Dim lngBP_PreviousSickAccrued As Integer = 0
                        Dim lngBP_PreviousSickPayed As Integer = 0
                        Dim lngBP_PreviousVacationTaken As Integer = 0
                        Dim lngBP_PreviousSickTaken As Integer = 0

                        If g_blnDefaultPrintVacationAndSickTimeOnChecks_Setup = True Then
                            ' The Taken values are then printed through ConvertMinutesToHours, so
                            ' they are read as minutes.
                            PayStub_VacationAndSickTimeCalculation(dtVacation, dtSick, _
                                                                    dtPayRates, dtHours, dtPayCodes, _
                                                                    dtTimeCards, _
                                                                    C1FlexGrid1(lngX, 1).ToString, bp_CheckDate, bp_EmployeeID, _
                                                                    lngBP_PreviousVacationTaken, lngBP_PreviousSickTaken, lngBP_PreviousVacationAccrued, _
                                                                    lngBP_PreviousVacationPayed, lngBP_PreviousSickAccrued, lngBP_PreviousSickPayed)

                            ' The footer uses absolute heights, with vacation at 680, sick at 690
                            ' and totals at 710, regardless of how many rows were drawn above.
                            r.Y = 680
                            r.X = lngLeftMargin
                            If blnPrintPTO = True Then
                                C1PdfDocument1.DrawString("Vac", ft9pt, Brushes.Black, r, sf)
                            Else
                                C1PdfDocument1.DrawString("Vac", ft9pt, Brushes.Black, r, sf)
                            End If
                            r.X = lngLeftMargin + lngSecondColumn
                            C1PdfDocument1.DrawString(ConvertMinutesToHours(lngBP_PreviousVacationTaken, False), ft9pt, Brushes.Black, r, sf)

                            r.Y = 690
                            r.X = lngLeftMargin
                            C1PdfDocument1.DrawString("Sck", ft9pt, Brushes.Black, r, sf)
                            r.X = lngLeftMargin + lngSecondColumn
                            C1PdfDocument1.DrawString(ConvertMinutesToHours(lngBP_PreviousSickTaken, False), ft9pt, Brushes.Black, r, sf)

                            r.Y = 710
                            'bp_ThirdColumn
                            If Not dblTotalP3 = 0 Then
                                r.X = lngLeftMargin + lngThirdColumn
                                C1PdfDocument1.DrawString(CStr(dblTotalP3), ft9pt, Brushes.Black, r, sf)
                            End If
                        End If

                        ' The fourth, fifth, seventh and eighth totals are always printed at 710,
                        ' even when they are 0.00.
                        r.Y = 710
                        'bp_FourthColumn
                        r.X = lngLeftMargin + lngFourthColumn
                        C1PdfDocument1.DrawString(Format(dblTotalP4, "0.00"), ft9pt, Brushes.Black, r, sf)

                        'bp_FifthColumn
                        r.X = lngLeftMargin + lngFifthColumn
                        C1PdfDocument1.DrawString(Format(dblTotalP5, "0.00"), ft9pt, Brushes.Black, r, sf)

                        'bp_SeventhColumn
                        r.X = lngLeftMargin + lngSeventhColumn
                        C1PdfDocument1.DrawString(Format(dblTotalP6, "0.00"), ft9pt, Brushes.Black, r, sf)

                        'bp_EighthColumn
                        r.X = lngLeftMargin + lngEighthColumn
                        C1PdfDocument1.DrawString(Format(dblTotalP7, "0.00"), ft9pt, Brushes.Black, r, sf)

                        r.Y = 730
                        r.X = 100

                        ' When the SSN is shown, the stored value is decrypted with g_MSGText, and
                        ' only its last four characters are printed after a fixed mask.
                        If blnSuppressSSN = False Then
                            Dim objMainSecurityManager As MainSecurityManager = New MainSecurityManager()

                            If Not rowTimeCard.Length = 0 Then
                                strSocial = objMainSecurityManager.StringDecrypt(rowTimeCard(0).Item("E_SocialSecurity") & "", g_MSGText)
                                C1PdfDocument1.DrawString("EA: ***-**-" & Right(strSocial, 4), ft9pt, Brushes.Black, r, sf)
                            End If
                        End If

                        ' The DBNull check must come first because CBool cannot convert a database
                        ' null.
                        If Not IsDBNull(rowEmployees(0).Item("CH_DirectDeposit")) Then
                            If CBool(rowEmployees(0).Item("CH_DirectDeposit")) = True Then
                                r.X = 200
                                C1PdfDocument1.DrawString("***** DIRECT DEPOSIT ******", ft9pt, Brushes.Black, r, sf)
                            End If
                        End If

                        r.X = lngLeftMargin + lngSeventhColumn
                        ' Format accepts the raw grid cell and prints the footer amount at Y 730
                        ' in the seventh column.
                        C1PdfDocument1.DrawString(Format(C1FlexGrid1(lngX, 7), "0.00"), ft9pt, Brushes.Black, r, sf)

                        r.X = lngLeftMargin + lngEighthColumn
                        ' The net amount is earnings minus deductions. For example, 1200.00 −
                        ' 310.50 prints as 889.50.
                        C1PdfDocument1.DrawString(Format(dblTotalP5 - dblTotalP7, "0.00"), ft9pt, Brushes.Black, r, sf)

                        ' This is set only after a stub is fully drawn, so the next printed
                        ' employee starts a fresh page.
                        blnNewPage = True

                    End If
                End If
            Next

            ' The PDF is saved only after every stub is drawn. An exception before this point
            ' leaves no file to open.
            C1PdfDocument1.Save(strTestReverseChecksFileName)
            ft.Dispose()
            ft9pt.Dispose()
            bf.Dispose()
            itFont.Dispose()
            sf.Dispose()
            ' The file is deleted in Finally, which runs only after this call returns.
            Call StartAndWaitProcess(strTestReverseChecksFileName)
        Catch ex As Exception
            ' The message names the procedure so the source of a failure is visible. Stubs already
            ' drawn are lost because nothing has been saved.
            MsgBox("PrintPayStubs Procedure = " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Deletion is guarded by File.Exists because an early failure may mean the file was
            ' never written.
            If File.Exists(strTestReverseChecksFileName) = True Then
                My.Computer.FileSystem.DeleteFile(strTestReverseChecksFileName)
            End If
        End Try

    End Sub


#End Region

End Module
