' Builds a batch of payroll checks as a C1 PDF document, writes it to a temporary file in the
' application folder, passes that file to Module_Main.StartAndWaitProcess and then deletes it.
' PrintPayrollMicrCheck first sets layout offsets from the check format and the stored position
' adjustment. It then loads every data table once, narrowing the queries to one employee when the
' grid holds a single data row. Each visible grid row is matched in memory to its payroll,
' employer, employee and address rows and drawn as a check face with a MICR line, plus two stub
' copies stacked intStubVerticalStart apart. One shared recPrint rectangle is repositioned before
' every DrawString, and the running totals are reset for each row.
Imports C1.Win.C1FlexGrid
Imports C1.C1Pdf
Imports System.IO

Partial Module Module_PrintChecks

    ''' <summary>
    ''' Reads the grid by fixed column index. Column 1 is matched against PayrollEndDate and passed
    ''' to the pay, deduction and accrual helpers. Column 3 is converted with CDate and printed.
    ''' Column 4 is printed and also formatted into the MICR line. Column 5 feeds GetEmployeeID and
    ''' the stubs. Column 6 replaces the employee-record text on the payee lines when it is not
    ''' blank. Column 7 is printed, spelled out in words and shown beside the net figure. Row 0 is
    ''' never read as data. The document passed ByRef is cleared and refilled, so anything already
    ''' in it is lost.
    ''' </summary>
    Friend Sub PrintPayrollMicrCheck(ByRef C1PdfDocument1 As C1PdfDocument, _
                                    ByVal intCheckFormatPR As Integer, _
                                    ByVal C1FlexGrid1 As C1FlexGrid, _
                                    ByVal datFirstDay As Date, _
                                    ByVal datLastDay As Date, _
                                    ByVal strRoutingNumber As String, _
                                    ByVal strAccountNumber As String, _
                                    ByVal lngIdSignature As Long, _
                                    ByVal blnPrintPTO As Boolean, _
                                    ByVal blnPrintDollarSign As Boolean, _
                                    ByVal strMemo As String, _
                                    ByVal strFont As String, _
                                    ByVal blnPrintPieceworkCheck As Boolean, _
                                    ByVal blnSuppressSSN As Boolean)

        ' Clearing first means the saved file holds only the checks from this call. The first
        ' check is drawn without calling NewPage, and only later checks start a new page.
        C1PdfDocument1.Clear()

        ' Filled by Module_XML.GetAdjustCheckInformation for the chosen format. These offsets are
        ' added to the text margins and to the background and signature positions, so one stored
        ' adjustment shifts the whole printout.
        Dim intAdjustCheckFormatPositionHorizontal As Integer
        Dim intAdjustCheckFormatPositionVertical As Integer
        Dim rectSignLogo As RectangleF
        ' Per-check running sums. decAmount1, decAmount2 and decAmount3 total the pay items' _p3,
        ' _p4 and _p5, while decAmount4 and decAmount5 total the deduction items' _p2 and _p3. The
        ' net figure on the stub is decAmount3 minus decAmount5.
        Dim decAmount1 As Decimal
        Dim decAmount2 As Decimal
        Dim decAmount3 As Decimal
        Dim decAmount4 As Decimal
        Dim decAmount5 As Decimal
        Dim strFileTemp As String
        Dim imgLogo As Image
        Dim imgSignLogo As Image
        ' X offsets of the stub columns, always added to intLeftMarginHorizontal. With the default
        ' margin of 25 and no adjustment, the pay code column starts at 30 and the second
        ' deduction column at 520. The deduction name column uses intStartPay5Title.
        Dim intStartPayCodeTitle As Integer
        Dim intStartPay1Title As Integer
        Dim intStartPay2Title As Integer
        Dim intStartPay3Title As Integer
        Dim intStartPay4Title As Integer
        Dim intStartPay5Title As Integer
        Dim intStartDed1Title As Integer
        Dim intStartDed2Title As Integer
        ' Holds the upper stub row's Y while the same row is drawn again in the lower stub copy,
        ' so the next row continues 15 units below the upper copy rather than the lower one.
        Dim intSaveY As Integer
        Dim rectPageDesigner As RectangleF
        Dim strLogoFile As String
        Dim intLogoStartX As Integer
        Dim intLogoStartY As Integer
        Dim strString As String
        Dim strAppPath As String = gstrAppPath
        Dim pnMicrCheckLine As Pen
        Dim intLeftMarginHorizontal As Integer
        Dim intTopMarginVertical As Integer
        ' Format-dependent layout. intCheckBottomSectionVerticalStart is where the first stub copy
        ' begins, and intStubVerticalStart is the distance from the first stub copy to the second.
        ' intHorizontalStepPayCodeCheck, despite its name, is a vertical offset added to every Y
        ' on the check face.
        Dim intCheckBottomSectionVerticalStart As Integer
        Dim intStubVerticalStart As Integer
        Dim intHorizontalStepPayCodeCheck As Integer
        ' Stays False until the first check is fully drawn. After that, each further check calls
        ' NewPage and redraws the page background before any text.
        Dim blnPagePrinted As Boolean
        Dim datCheckDate As Date
        Dim dtStartPeriod As Date
        Dim decTotalNonTax As Decimal
        Dim rcAddress As DataRow()
        Dim rcEmployer As DataRow()
        Dim rc6 As DataRow()
        Dim rcEmployee As DataRow()
        Dim strPath As String
        Dim recPrint As RectangleF
        Dim sgStandardCodeFont As StringFormat
        Dim strSSN As String
        Dim strDataViewString As String
        Dim strSql1 As String
        Dim dtAddresses As DataTable
        Dim dtEmployers As DataTable
        Dim dtPayroll As DataTable
        Dim dtAccruedTime As DataTable
        Dim dtDeductionsYTD As DataTable
        Dim dtAccountCodes As DataTable
        Dim dtDeductions As DataTable
        Dim dtPayCodes As DataTable
        Dim dtEmployees As DataTable
        Dim dtPayCodesYTD As DataTable
        Dim dtAccruedTimeYTD As DataTable
        Dim dtAccruedTimeSchedules As DataTable
        Dim dtAccrualInfo2 As DataTable
        Dim dtAccrualInfo1 As DataTable
        ' Declared Long despite the int prefix. It is filled only in the single-employee branch
        ' and used only in that branch's queries.
        Dim intEmployeeIDNumber As Long
        Dim i As Integer
        Dim strEmployeeNumber As String
        Dim blnTooManyLines As Boolean
        Dim blnPrintMoreLine As Boolean
        Dim intMaxLines As Integer
        ' Outputs of PayStub_VacationAndSickTimeCalculation, reset for every check. Of these, only
        ' the vacation and sick minute totals are printed.
        Dim intAccrualValue4 As Integer
        Dim intSickMinutes As Integer
        Dim intYTD2 As Integer
        Dim intAccrualValue2 As Integer
        Dim intAccrualValue3 As Integer
        Dim intVacationMinutes As Integer
        Dim intYTD1 As Integer
        Dim intAccrualValue1 As Integer
        Dim objSecurityManager As WELSANOR.MainSecurityManager
        Dim lstDeductions As List(Of Module_PayrollStructures.CheckDedInformationStruct)
        Dim lstPayInformation As List(Of Module_PayrollStructures.CheckPayInformationStruct)
        Dim rsLogo As Stream
        Dim colPay As ICollection
        Dim payInfo As Module_PayrollStructures.CheckPayInformationStruct
        Dim colDed As ICollection
        Dim dedInfo As Module_PayrollStructures.CheckDedInformationStruct

        ' The temporary PDF is written into strAppPath, so the folder must exist before Save runs.
        If (Not (Directory.Exists(strAppPath))) Then
            Directory.CreateDirectory(strAppPath)
        End If

        ' Each call reuses the same fixed file name, and the Finally block deletes the file
        ' whether or not printing succeeded.
        strFileTemp = strAppPath & "\~PayrollChecks.tmp"
        ' Pens.Blue is a shared system pen and is deliberately left out of the disposal in
        ' Finally, because system pens cannot be disposed.
        pnMicrCheckLine = Pens.Blue
        strLogoFile = String.Empty
        imgSignLogo = Nothing
        imgLogo = Nothing
        rsLogo = Nothing
        sgStandardCodeFont = Nothing
        ' Base left margin before the stored adjustment is added. The top margin starts at 0, so
        ' vertical placement comes only from the adjustment and the format offsets.
        intLeftMarginHorizontal = 25
        intTopMarginVertical = 0
        intLogoStartX = 0
        intLogoStartY = 0
        intCheckBottomSectionVerticalStart = 0
        intStubVerticalStart = 0
        intHorizontalStepPayCodeCheck = 0
        intSaveY = 0
        intStartPayCodeTitle = 5
        intStartPay1Title = 90
        intStartPay2Title = 135
        intStartPay3Title = 175
        intStartPay4Title = 250
        intStartPay5Title = 320
        intStartDed1Title = 420
        intStartDed2Title = 495

        decAmount1 = 0
        decAmount2 = 0
        decAmount3 = 0
        decAmount4 = 0
        decAmount5 = 0

        strString = String.Empty

        ' Called before the format switch. The two offsets it returns shift the text margins, the
        ' background image rectangle and the signature rectangle.
        Call Module_XML.GetAdjustCheckInformation(intCheckFormatPR, intAdjustCheckFormatPositionHorizontal, intAdjustCheckFormatPositionVertical)

        ' Only formats 3, 4 and 5 set a layout and a background image. Any other value keeps every
        ' offset at 0 and strLogoFile empty, so no background, signature or signature line is
        ' drawn and the stubs start right under the top margin. Both stub copies also land on the
        ' same Y, because intStubVerticalStart stays 0.
        Select Case intCheckFormatPR
            Case 3 'Paychex Wallet Style Checks
                intCheckBottomSectionVerticalStart = 252
                intStubVerticalStart = 259
                intHorizontalStepPayCodeCheck = 20
                strLogoFile = "WindowsApplication_PR.PaychexBankLogo.bmp"
                intLogoStartX = 350
                intLogoStartY = 160
            ' For this format the check face sits 270 below the top margin while the first stub
            ' begins near the top. With no adjustment, the first stub's employer line is at 2 + 15
            ' = 17 and its copy at 17 + 492 = 509.
            Case 4 '3-part 8.5x3.6 inch format
                intCheckBottomSectionVerticalStart = 2
                intStubVerticalStart = 492
                intHorizontalStepPayCodeCheck = 270
                strLogoFile = "WindowsApplication_PR.PaychexBankLogo2.bmp"
                intLogoStartX = 350
                intLogoStartY = 405
            ' Here the check face moves furthest down, to 550 below the top margin. The stub
            ' copies start at 34 and are 251 apart.
            Case 5 '(3-part 8.5x3.6 inch format Vertical)
                intCheckBottomSectionVerticalStart = 34
                intStubVerticalStart = 251
                intHorizontalStepPayCodeCheck = 550
                strLogoFile = "WindowsApplication_PR.PaychexBankLogo2.bmp"
                intLogoStartX = 350
                intLogoStartY = 690
        End Select

        ' From here on every text X and Y adds these margins. For example, a stored horizontal
        ' adjustment of 5 gives a left margin of 30, so employer lines at margin + 30 print at X
        ' 60.
        intLeftMarginHorizontal = intLeftMarginHorizontal + intAdjustCheckFormatPositionHorizontal
        intTopMarginVertical = intTopMarginVertical + intAdjustCheckFormatPositionVertical

        ' The background image covers the whole page rectangle, moved only by the raw adjustment.
        ' The 25-unit base margin is not applied to it, and its width and height stay those of
        ' PageRectangle.
        rectPageDesigner = C1PdfDocument1.PageRectangle
        rectPageDesigner.X = intAdjustCheckFormatPositionHorizontal
        rectPageDesigner.Y = intAdjustCheckFormatPositionVertical

        ' Inflating the default empty rectangle by 80 and 20 gives a 160 by 40 box at (-80, -20).
        ' Only that size is kept, because X and Y are overwritten next.
        rectSignLogo.Inflate(80, 20)
        ' With format 3 and no adjustment, the signature box sits at (350, 160) and measures 160
        ' by 40.
        rectSignLogo.X = intLogoStartX + intAdjustCheckFormatPositionHorizontal
        rectSignLogo.Y = intLogoStartY + intAdjustCheckFormatPositionVertical

        If Len(strLogoFile) <> 0 Then
            ' The resource name must match the embedded bitmap exactly. This block runs before the
            ' Try, so an exception from loading or drawing the image here is not handled by the
            ' Catch below. It reaches the caller, and the Finally cleanup does not run for it.
            rsLogo = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(strLogoFile)
            imgLogo = Image.FromStream(rsLogo)
            C1PdfDocument1.DrawImage(imgLogo, rectPageDesigner)

            ' GetImageFromDB is asked for the signature image identified by lngIdSignature. The
            ' image is drawn only when the module-level m_PrintSignature flag is True.
            GetImageFromDB(imgSignLogo, lngIdSignature)

            If m_PrintSignature = True Then
                C1PdfDocument1.DrawImage(imgSignLogo, rectSignLogo)
            End If
            ' The signature line is drawn even when the signature image is not. It runs 45 below
            ' the box top, from 10 left of the box to 200 right of its X. With the box at (350,
            ' 160), the line spans from (340, 205) to (550, 205).
            C1PdfDocument1.DrawLine(pnMicrCheckLine, rectSignLogo.X - 10, rectSignLogo.Y + 45, rectSignLogo.X + 200, rectSignLogo.Y + 45)
        End If

        ' Declared outside the Try and set to Nothing, so the Finally block can dispose whichever
        ' fonts were actually created before any failure.
        Dim BoldTimes12Font As Font = Nothing
        Dim BoldTimes10Font As Font = Nothing
        Dim ItallicTimes8Font As Font = Nothing
        Dim ItallicTimes11Font As Font = Nothing
        Dim MicrFont As Font = Nothing

        Try

            ' The variable names do not match the fonts. Every text font uses family strFont at 11
            ' points, except ItallicTimes8Font at 9 points. Only BoldTimes12Font is bold, and only
            ' ItallicTimes11Font is italic. A family name that is not installed does not stop the
            ' code here, because the Font constructor substitutes a default family.
            BoldTimes10Font = New Font(strFont, 11)
            ItallicTimes8Font = New Font(strFont, 9)
            BoldTimes12Font = New Font(strFont, 11, FontStyle.Bold)
            ItallicTimes11Font = New Font(strFont, 11, FontStyle.Italic)
            MicrFont = New Font("", 12)
            strDataViewString = String.Empty
            strSSN = String.Empty
            ' The date is parsed with the invariant culture, so the "12/31/" text is read month
            ' first. For any datFirstDay in year Y the result is December 31 of year Y, whatever
            ' the machine's date settings.
            dtStartPeriod = Date.Parse("12/31/" & datFirstDay.Year, System.Globalization.CultureInfo.InvariantCulture)
            strSql1 = String.Empty

            'Check to see if there is only one employee on the report. 
            'If so, then we need to add the criteria in the where clause to only look for the record for this employee.
            If C1FlexGrid1.Rows.Count = 2 Then
                ' GetEmployeeID turns column 5 of the only data row into the numeric ID used by
                ' every filtered query in this branch. A Rows.Count of 2 means the header row plus
                ' exactly one data row.
                intEmployeeIDNumber = Module_Main.GetEmployeeID(C1FlexGrid1(1, 5))

                strSql1 = "" & intEmployeeIDNumber & ""
                dtEmployees = Module_DataTable.QueryDatabaseForTable("", strSql1)

                ' The dated queries embed dtStartPeriod and datLastDay through ToShortDateString,
                ' which follows the current culture. The PayrollProcessing query below instead
                ' uses the invariant yyyy-MM-dd form.
                strSql1 = "" & dtStartPeriod.ToShortDateString & "" & datLastDay.ToShortDateString & "" & intEmployeeIDNumber & ""
                dtPayCodesYTD = Module_DataTable.QueryDatabaseForTable("", strSql1)

                strSql1 = "" & dtStartPeriod.ToShortDateString & "" & datLastDay.ToShortDateString & "" & intEmployeeIDNumber & ""
                dtDeductionsYTD = Module_DataTable.QueryDatabaseForTable("", strSql1)

                ' Selects payroll rows whose CheckTransactionDate falls in the inclusive range
                ' datFirstDay to datLastDay. The dates are written as yyyy-MM-dd with the
                ' invariant culture, so the text does not depend on regional settings. This branch
                ' also filters on the employee ID.
                strSql1 = "SELECT * FROM PayrollProcessing WHERE (CheckTransactionDate >= '" & datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "') AND " & _
                          "(CheckTransactionDate <= '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "') AND (EmployeeID = " & intEmployeeIDNumber & ")"
                dtPayroll = Module_DataTable.QueryDatabaseForTable("rc4", strSql1)

                strSql1 = "" & dtStartPeriod.ToShortDateString & "" & datLastDay.ToShortDateString & "" & intEmployeeIDNumber & ""
                dtPayCodes = Module_DataTable.QueryDatabaseForTable("", strSql1)

                strSql1 = "" & dtStartPeriod.ToShortDateString & "" & datLastDay.ToShortDateString & "" & intEmployeeIDNumber & ""
                dtDeductions = Module_DataTable.QueryDatabaseForTable("", strSql1)

                strSql1 = "" & dtStartPeriod.ToShortDateString & "" & datLastDay.ToShortDateString & "" & intEmployeeIDNumber & ""
                dtAccruedTime = Module_DataTable.QueryDatabaseForTable("", strSql1)

                strSql1 = "" & dtStartPeriod.ToShortDateString & "" & datLastDay.ToShortDateString & "" & intEmployeeIDNumber & ""
                dtAccruedTimeYTD = Module_DataTable.QueryDatabaseForTable("", strSql1)
            Else
                ' With several data rows, or only the header row, the queries take no employee
                ' filter. Each grid row later finds its own records by filtering these tables in
                ' memory.
                strSql1 = ""
                dtEmployees = Module_DataTable.QueryDatabaseForTable("", strSql1)

                strSql1 = "" & dtStartPeriod.ToShortDateString & "" & datLastDay.ToShortDateString & ""
                dtPayCodesYTD = Module_DataTable.QueryDatabaseForTable("", strSql1)

                strSql1 = "" & dtStartPeriod.ToShortDateString & "" & datLastDay.ToShortDateString & ""
                dtDeductionsYTD = Module_DataTable.QueryDatabaseForTable("", strSql1)

                ' Uses the same inclusive date range as the single-employee query but covers every
                ' employee. Rows are matched to grid rows later by PayrollEndDate.
                strSql1 = "SELECT * FROM PayrollProcessing WHERE (CheckTransactionDate >= '" & datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "') AND " & _
                          "(CheckTransactionDate <= '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "')"
                dtPayroll = Module_DataTable.QueryDatabaseForTable("rc4", strSql1)

                strSql1 = "" & dtStartPeriod.ToShortDateString & "" & datLastDay.ToShortDateString & ""
                dtPayCodes = Module_DataTable.QueryDatabaseForTable("", strSql1)

                strSql1 = "" & dtStartPeriod.ToShortDateString & "" & datLastDay.ToShortDateString & ""
                dtDeductions = Module_DataTable.QueryDatabaseForTable("", strSql1)

                strSql1 = "" & dtStartPeriod.ToShortDateString & "" & datLastDay.ToShortDateString & ""
                dtAccruedTime = Module_DataTable.QueryDatabaseForTable("", strSql1)

                strSql1 = "" & dtStartPeriod.ToShortDateString & "" & datLastDay.ToShortDateString & ""
                dtAccruedTimeYTD = Module_DataTable.QueryDatabaseForTable("", strSql1)
            End If

            ' These lookup tables are loaded without date or employee criteria and are shared by
            ' every check in the loop.
            strSql1 = ""
            dtEmployers = Module_DataTable.QueryDatabaseForTable("", strSql1)
            strSql1 = ""
            dtAddresses = Module_DataTable.QueryDatabaseForTable("", strSql1)
            strSql1 = ""
            dtAccruedTimeSchedules = Module_DataTable.QueryDatabaseForTable("", strSql1)
            strSql1 = ""
            dtAccountCodes = Module_DataTable.QueryDatabaseForTable("", strSql1)
            strSql1 = ""
            dtAccrualInfo1 = Module_DataTable.QueryDatabaseForTable("", strSql1)
            strSql1 = ""
            dtAccrualInfo2 = Module_DataTable.QueryDatabaseForTable("", strSql1)

            decTotalNonTax = 0
            strPath = String.Empty
            ' recPrint is replaced with a fresh 1000 by 25 box at the start of each check, so this
            ' initial value never positions any text.
            recPrint = C1PdfDocument1.PageRectangle
            ' One StringFormat is reused for every DrawString and disposed in Finally. With
            ' LineAlignment Center, each string is centred vertically in the 25-unit box, so text
            ' placed at Y = 100 has its middle near 112.5.
            sgStandardCodeFont = New StringFormat
            blnPagePrinted = False

            ' Starts at 1 to skip the header row. Rows hidden in the grid are not printed. A
            ' visible row produces a page only when both its payroll row and its employer row are
            ' found.
            For i = 1 To C1FlexGrid1.Rows.Count - 1
                If C1FlexGrid1.Rows(i).Visible = True Then
                    strPath = (C1FlexGrid1(i, 1)).ToString

                    'Reset Amounts.
                    decAmount1 = 0
                    decAmount2 = 0
                    decAmount3 = 0
                    decAmount4 = 0
                    decAmount5 = 0

                    ' DataTable.Select filters the already loaded payroll table in memory,
                    ' comparing PayrollEndDate with the text of grid column 1. Only the first
                    ' match supplies the employee number, check date and flags.
                    strDataViewString = "PayrollEndDate = '" & C1FlexGrid1(i, 1).ToString & "'"
                    rc6 = dtPayroll.Select(strDataViewString)
                    If rc6.Length <> 0 Then

                        ' An exception here, or in any later CDate (for example on a DBNull
                        ' value), jumps to the Catch. The whole batch is then abandoned without
                        ' saving, rather than just this check being skipped.
                        strEmployeeNumber = rc6(0)("EmployeeNumber")
                        datCheckDate = CDate(rc6(0)("CheckTransactionDate"))

                        ' The employer row is found through a value in the payroll row. Without a
                        ' match, no page is started for this grid row and blnPagePrinted stays
                        ' unchanged.
                        strDataViewString = "" & rc6(0)("")
                        rcEmployer = dtEmployers.Select(strDataViewString)
                        If rcEmployer.Length <> 0 Then

                            'Every check after the first one starts on a new page.
                            If blnPagePrinted Then
                                ' Each new page starts blank, so the background, signature and
                                ' signature line are drawn again. The previous image and its
                                ' stream are disposed first. A new stream is then opened, because
                                ' an Image created by FromStream needs its stream kept open for as
                                ' long as the image is used.
                                C1PdfDocument1.NewPage()
                                If Len(strLogoFile) <> 0 Then
                                    If imgLogo IsNot Nothing Then imgLogo.Dispose()
                                    If rsLogo IsNot Nothing Then rsLogo.Dispose()
                                    rsLogo = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(strLogoFile)
                                    imgLogo = Image.FromStream(rsLogo)
                                    C1PdfDocument1.DrawImage(imgLogo, rectPageDesigner)
                                    If m_PrintSignature Then
                                        C1PdfDocument1.DrawImage(imgSignLogo, rectSignLogo)
                                    End If
                                    C1PdfDocument1.DrawLine(pnMicrCheckLine, rectSignLogo.X - 10, rectSignLogo.Y + 45, rectSignLogo.X + 200, rectSignLogo.Y + 45)
                                End If
                            End If

                            'Prepare the check's rectangle for texts positioning.
                            recPrint = New RectangleF(0, 0, 1000, 25)
                            sgStandardCodeFont.LineAlignment = StringAlignment.Center
                            sgStandardCodeFont.Alignment = StringAlignment.Near

                            ' The check-face header runs in rows 10 units apart, starting from the
                            ' check offset. Employer lines in the larger fonts sit at margin + 30,
                            ' and a second column of employer lines in the 9-point font sits at
                            ' margin + 295. With format 3 and no adjustment, the first row is at Y
                            ' 20.
                            recPrint.Y = intTopMarginVertical + intHorizontalStepPayCodeCheck
                            recPrint.X = intLeftMarginHorizontal + 295
                            C1PdfDocument1.DrawString(rcEmployer(0)("").ToString & "", ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.X = intLeftMarginHorizontal + 30
                            recPrint.Y = intTopMarginVertical + intHorizontalStepPayCodeCheck + 10
                            C1PdfDocument1.DrawString(rcEmployer(0)("").ToString & "", BoldTimes12Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.X = intLeftMarginHorizontal + 295
                            C1PdfDocument1.DrawString(rcEmployer(0)("").ToString & "", ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.Y = intTopMarginVertical + intHorizontalStepPayCodeCheck + 20
                            recPrint.X = intLeftMarginHorizontal + 30
                            C1PdfDocument1.DrawString(rcEmployer(0)("").ToString & "", BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.X = intLeftMarginHorizontal + 295
                            C1PdfDocument1.DrawString(rcEmployer(0)("").ToString & "", ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            ' Grid column 4 is printed at the far right of the second header row,
                            ' but only when the cell is not Nothing.
                            recPrint.X = intLeftMarginHorizontal + 460
                            If Not IsNothing(C1FlexGrid1(i, 4)) Then
                                C1PdfDocument1.DrawString(C1FlexGrid1(i, 4).ToString, BoldTimes12Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            End If
                            recPrint.Y = intTopMarginVertical + intHorizontalStepPayCodeCheck + 30
                            recPrint.X = intLeftMarginHorizontal + 30
                            C1PdfDocument1.DrawString(rcEmployer(0)("").ToString & "", BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.X = intLeftMarginHorizontal + 295
                            C1PdfDocument1.DrawString(rcEmployer(0)("").ToString & "", ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.Y = intTopMarginVertical + intHorizontalStepPayCodeCheck + 40
                            recPrint.X = intLeftMarginHorizontal + 30
                            C1PdfDocument1.DrawString(rcEmployer(0)("").ToString & "", BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.X = intLeftMarginHorizontal + 295
                            C1PdfDocument1.DrawString(rcEmployer(0)("").ToString, ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.Y = intTopMarginVertical + intHorizontalStepPayCodeCheck + 50
                            recPrint.X = intLeftMarginHorizontal + 30
                            C1PdfDocument1.DrawString(rcEmployer(0)("").ToString & "", BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)

                            ' rcEmployee may be empty. Every later use of it checks Length first,
                            ' while the grid text in column 6 can still be printed without it.
                            strDataViewString = "" & strEmployeeNumber
                            rcEmployee = dtEmployees.Select(strDataViewString)

                            ' A flag in the payroll row chooses the amount layout. When it is
                            ' True, fixed literals are drawn in place of the grid amount and its
                            ' spelled-out form. When it is False or DBNull, the column 7 amount
                            ' and its words are printed. The column 3 check date is printed at
                            ' margin + 285 in every case.
                            If Not IsDBNull(rc6(0)("")) Then
                                If CBool(rc6(0)("")) Then
                                    recPrint.Y = intTopMarginVertical + intHorizontalStepPayCodeCheck + 80
                                    recPrint.X = intLeftMarginHorizontal + 285
                                    C1PdfDocument1.DrawString(CDate(C1FlexGrid1(i, 3)).ToShortDateString, BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                    recPrint.X = intLeftMarginHorizontal + 390
                                    If blnPrintDollarSign Then
                                        C1PdfDocument1.DrawString("", BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                    Else
                                        C1PdfDocument1.DrawString("", BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                    End If
                                    recPrint.Y = intTopMarginVertical + intHorizontalStepPayCodeCheck + 100
                                    recPrint.X = intLeftMarginHorizontal + 55
                                    C1PdfDocument1.DrawString("", BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                Else
                                    recPrint.Y = intTopMarginVertical + intHorizontalStepPayCodeCheck + 80
                                    recPrint.X = intLeftMarginHorizontal + 285
                                    C1PdfDocument1.DrawString(CDate(C1FlexGrid1(i, 3)).ToShortDateString, BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                    recPrint.X = intLeftMarginHorizontal + 390
                                    If blnPrintDollarSign Then
                                        strString = "" & C1FlexGrid1(i, 7).ToString
                                        C1PdfDocument1.DrawString(strString, BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                    Else
                                        strString = "" & C1FlexGrid1(i, 7).ToString
                                        C1PdfDocument1.DrawString(strString, BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                    End If
                                    recPrint.Y = intTopMarginVertical + intHorizontalStepPayCodeCheck + 100
                                    recPrint.X = intLeftMarginHorizontal + 55
                                    ' Val reads only leading digits and a period, so column 7 must
                                    ' hold an unseparated number. Text 1234.56 gives 1234.56, but
                                    ' 1,234.56 gives 1. CStr then formats the value with the
                                    ' current culture before ConvertNumberToStringInfo builds the
                                    ' words.
                                    strString = ConvertNumberToStringInfo(CStr(Val(C1FlexGrid1(i, 7))))
                                    C1PdfDocument1.DrawString(strString, BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                End If
                            Else
                                recPrint.Y = intTopMarginVertical + intHorizontalStepPayCodeCheck + 80
                                recPrint.X = intLeftMarginHorizontal + 285
                                C1PdfDocument1.DrawString(CDate(C1FlexGrid1(i, 3)).ToShortDateString, BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                recPrint.X = intLeftMarginHorizontal + 390
                                If blnPrintDollarSign Then
                                    strString = "" & C1FlexGrid1(i, 7).ToString
                                    C1PdfDocument1.DrawString(strString, BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                Else
                                    strString = "" & C1FlexGrid1(i, 7).ToString
                                    C1PdfDocument1.DrawString(strString, BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                End If
                                recPrint.Y = intTopMarginVertical + intHorizontalStepPayCodeCheck + 100
                                recPrint.X = intLeftMarginHorizontal + 55
                                strString = ConvertNumberToStringInfo(CStr(Val(C1FlexGrid1(i, 7))))
                                C1PdfDocument1.DrawString(strString, BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            End If

                            ' The payee block is drawn only when both the employee row and its
                            ' address row are found. It starts 130 below the check offset at
                            ' margin + 60.
                            recPrint.X = intLeftMarginHorizontal + 60
                            If rcEmployee.Length <> 0 Then
                                strDataViewString = "" & rcEmployee(0)("")
                                rcAddress = dtAddresses.Select(strDataViewString)
                                If rcAddress.Length <> 0 Then
                                    recPrint.Y = intTopMarginVertical + intHorizontalStepPayCodeCheck + 130
                                    ' A non-blank column 6 replaces the employee-record text on
                                    ' the first payee line.
                                    If C1FlexGrid1(i, 6).ToString.Trim.Length > 0 Then
                                        C1PdfDocument1.DrawString(C1FlexGrid1(i, 6).ToString, BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                    Else
                                        C1PdfDocument1.DrawString(rcEmployee(0)("").ToString & "", BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                    End If
                                    strString = rcAddress(0)("") & ""
                                    recPrint.Y = intTopMarginVertical + intHorizontalStepPayCodeCheck + 140
                                    C1PdfDocument1.DrawString(strString, ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                    recPrint.Y = intTopMarginVertical + intHorizontalStepPayCodeCheck + 150
                                    strString = rcAddress(0)("") & ""
                                    ' When the second address field is empty, the last address
                                    ' line moves up from +160 to +150, so no blank line is left in
                                    ' the block.
                                    If strString.Length > 0 Then
                                        C1PdfDocument1.DrawString(strString, ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                        recPrint.Y = intTopMarginVertical + intHorizontalStepPayCodeCheck + 160
                                        ' Mid(..., 1, 5) keeps at most the first five characters
                                        ' of that field. For example, a 10-character value prints
                                        ' only its first 5, and a DBNull value prints as empty.
                                        strString = rcAddress(0)("") & "" & rcAddress(0)("") & "" & Mid(rcAddress(0)("") & "", 1, 5)
                                        C1PdfDocument1.DrawString(strString, ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                    Else
                                        strString = rcAddress(0)("") & "" & rcAddress(0)("") & "" & Mid(rcAddress(0)("") & "", 1, 5)
                                        C1PdfDocument1.DrawString(strString, ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                    End If
                                End If
                            End If

                            recPrint.X = intLeftMarginHorizontal + 20
                            recPrint.Y = intTopMarginVertical + intHorizontalStepPayCodeCheck + 180
                            ' The caller's memo text is printed on every check at 180 below the
                            ' check offset, whatever the flags.
                            C1PdfDocument1.DrawString(strMemo, ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)

                            'Print the MICR line.
                            If Not rc6(0)("") Then
                                ' The MICR line is drawn only when the payroll flag tested above
                                ' is False and both routing and account numbers are non-empty. Its
                                ' three fields sit 201 below the check offset, at margin + 99, +
                                ' 179 and + 286, in MicrFont. VB's And evaluates both sides, so
                                ' neither string may be Nothing.
                                If strRoutingNumber.Length <> 0 And strAccountNumber.Length <> 0 Then
                                    recPrint.Y = intTopMarginVertical + intHorizontalStepPayCodeCheck + 201
                                    recPrint.X = intLeftMarginHorizontal + 99
                                    If Not IsNothing(C1FlexGrid1(i, 4)) Then
                                        ' Val keeps only the leading numeric part of column 4
                                        ' before Format turns it into the first MICR field.
                                        C1PdfDocument1.DrawString("" & Format(Val(C1FlexGrid1(i, 4)), "") & "", MicrFont, Brushes.Black, recPrint, sgStandardCodeFont)
                                    End If
                                    recPrint.X = intLeftMarginHorizontal + 179
                                    C1PdfDocument1.DrawString(strRoutingNumber, MicrFont, Brushes.Black, recPrint, sgStandardCodeFont)
                                    recPrint.X = intLeftMarginHorizontal + 286
                                    C1PdfDocument1.DrawString(strAccountNumber, MicrFont, Brushes.Black, recPrint, sgStandardCodeFont)
                                End If
                            End If

                            'Print the stubs.
                            recPrint.Y = intTopMarginVertical + intCheckBottomSectionVerticalStart + 15
                            ' Each stub item is drawn twice: once relative to
                            ' intCheckBottomSectionVerticalStart, and again intStubVerticalStart
                            ' lower for the second copy. With format 3 and no adjustment, the
                            ' first employer line lands at 252 + 15 = 267 and its copy at 267 +
                            ' 259 = 526.
                            recPrint.X = intLeftMarginHorizontal + 425
                            C1PdfDocument1.DrawString(rcEmployer(0)("").ToString & "", ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.Y = recPrint.Y + intStubVerticalStart
                            C1PdfDocument1.DrawString(rcEmployer(0)("").ToString & "", ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            ' recPrint.Y is recomputed from the section start before each pair, so
                            ' the second-copy shift never accumulates across items.
                            recPrint.Y = intTopMarginVertical + intCheckBottomSectionVerticalStart + 15
                            recPrint.X = intLeftMarginHorizontal
                            C1PdfDocument1.DrawString(rcEmployer(0)("").ToString & "", BoldTimes12Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.Y = recPrint.Y + intStubVerticalStart
                            C1PdfDocument1.DrawString(rcEmployer(0)("").ToString & "", BoldTimes12Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.Y = intTopMarginVertical + intCheckBottomSectionVerticalStart + 25
                            recPrint.X = intLeftMarginHorizontal + 425
                            C1PdfDocument1.DrawString(rcEmployer(0)("").ToString & "", ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.Y = recPrint.Y + intStubVerticalStart
                            C1PdfDocument1.DrawString(rcEmployer(0)("").ToString & "", ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.Y = intTopMarginVertical + intCheckBottomSectionVerticalStart + 35
                            C1PdfDocument1.DrawString(rcEmployer(0)("").ToString & "", ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.Y = recPrint.Y + intStubVerticalStart
                            C1PdfDocument1.DrawString(rcEmployer(0)("").ToString & "", ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)

                            ' The name and grid column 5 share one row at +30 on each stub. If
                            ' column 6 is blank and no employee row was found, only column 5
                            ' prints.
                            recPrint.X = intLeftMarginHorizontal + 80
                            recPrint.Y = intTopMarginVertical + intCheckBottomSectionVerticalStart + 30
                            If C1FlexGrid1(i, 6).ToString.Trim.Length > 0 Then
                                C1PdfDocument1.DrawString(C1FlexGrid1(i, 6).ToString, BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            ElseIf rcEmployee.Length <> 0 Then
                                C1PdfDocument1.DrawString(rcEmployee(0)("").ToString & "", BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            End If
                            recPrint.X = intLeftMarginHorizontal + 335
                            C1PdfDocument1.DrawString(C1FlexGrid1(i, 5).ToString, BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.Y = recPrint.Y + intStubVerticalStart
                            recPrint.X = intLeftMarginHorizontal + 80
                            If C1FlexGrid1(i, 6).ToString.Trim.Length > 0 Then
                                C1PdfDocument1.DrawString(C1FlexGrid1(i, 6).ToString, BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            ElseIf rcEmployee.Length <> 0 Then
                                C1PdfDocument1.DrawString(rcEmployee(0)("").ToString & "", BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            End If
                            recPrint.X = intLeftMarginHorizontal + 335
                            C1PdfDocument1.DrawString(C1FlexGrid1(i, 5).ToString, BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)

                            ' Pay-period start and end come from the payroll row, and the check
                            ' date from grid column 3. A DBNull in either payroll date makes CDate
                            ' throw, which ends the whole batch through the Catch.
                            recPrint.X = intLeftMarginHorizontal + 65
                            recPrint.Y = intTopMarginVertical + intCheckBottomSectionVerticalStart + 45
                            C1PdfDocument1.DrawString(CDate(rc6(0)("PayStartDate")).ToShortDateString, BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.X = intLeftMarginHorizontal + 145
                            C1PdfDocument1.DrawString(CDate(rc6(0)("PayEndDate")).ToShortDateString, BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.X = intLeftMarginHorizontal + 335
                            C1PdfDocument1.DrawString(CDate(C1FlexGrid1(i, 3)).ToShortDateString, BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.X = intLeftMarginHorizontal + 475
                            If Not IsNothing(C1FlexGrid1(i, 4)) Then
                                C1PdfDocument1.DrawString(C1FlexGrid1(i, 4).ToString, BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            End If
                            recPrint.X = intLeftMarginHorizontal + 65
                            recPrint.Y = recPrint.Y + intStubVerticalStart
                            C1PdfDocument1.DrawString(CDate(rc6(0)("PayStartDate")).ToShortDateString, BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.X = intLeftMarginHorizontal + 145
                            C1PdfDocument1.DrawString(CDate(rc6(0)("PayEndDate")).ToShortDateString, BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.X = intLeftMarginHorizontal + 335
                            C1PdfDocument1.DrawString(CDate(C1FlexGrid1(i, 3)).ToShortDateString, BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.X = intLeftMarginHorizontal + 475
                            If Not IsNothing(C1FlexGrid1(i, 4)) Then
                                C1PdfDocument1.DrawString(C1FlexGrid1(i, 4).ToString, BoldTimes10Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            End If

                            'Earnings section of the stubs.
                            recPrint.Y = intTopMarginVertical + intCheckBottomSectionVerticalStart + 70
                            ' blnPrintMoreLine is set True only here, before the earnings list,
                            ' and is not reset before the deductions list. Once either list has
                            ' drawn its overflow marker, the other list draws none.
                            blnTooManyLines = False
                            blnPrintMoreLine = True
                            intMaxLines = 0
                            ' Earnings rows start at +70 and step 15, so row k sits at 70 + 15(k -
                            ' 1). A limit of 8 ends at +175, above the vacation and sick lines at
                            ' +190 and +200. Those lines are drawn only when this same setup flag
                            ' is on. A limit of 10 rows reaches +205.
                            intMaxLines = CInt(IIf(Utility.g_blnDefaultPrintVacationAndSickTimeOnChecks_Setup, 8, 10))
                            lstPayInformation = New List(Of Module_PayrollStructures.CheckPayInformationStruct)
                            ' NewGetPayInformation fills the list for this pay-period end, check
                            ' date and employee. When it returns False, nothing is drawn and the
                            ' earnings totals stay 0.
                            If NewGetPayInformation(lstPayInformation, dtPayCodes, dtPayCodesYTD, dtAccountCodes, C1FlexGrid1(i, 1).ToString, datCheckDate, strEmployeeNumber, blnPrintPieceworkCheck) Then
                                colPay = lstPayInformation
                                ' Overflow is decided from the full count before drawing. With a
                                ' limit of 8 and 12 items, items 1 to 7 print, the 8th brings
                                ' intMaxLines to 0 and prints the marker instead, and items 9 to
                                ' 12 print nothing. A list of exactly 8 has no overflow and prints
                                ' all 8.
                                blnTooManyLines = CBool(IIf((lstPayInformation.Count > intMaxLines), True, False))
                                For Each payInfo In colPay
                                    intMaxLines = intMaxLines - 1
                                    If intMaxLines < 1 And blnTooManyLines Then
                                        If blnPrintMoreLine Then
                                            recPrint.X = intLeftMarginHorizontal + intStartPayCodeTitle
                                            C1PdfDocument1.DrawString("", ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                            ' The marker's second copy moves recPrint.Y down
                                            ' without restoring it. No further earnings rows are
                                            ' drawn after the marker, and the deductions section
                                            ' resets Y itself.
                                            recPrint.Y = recPrint.Y + intStubVerticalStart
                                            C1PdfDocument1.DrawString("", ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                            blnPrintMoreLine = False
                                        End If
                                    Else
                                        recPrint.X = intLeftMarginHorizontal + intStartPayCodeTitle
                                        ' Names are cut to 16 characters to fit before the next
                                        ' column. A 20-character name prints its first 16, and a
                                        ' name of 16 or fewer prints whole.
                                        If payInfo._p1.Length < 17 Then
                                            C1PdfDocument1.DrawString(payInfo._p1, ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                        Else
                                            C1PdfDocument1.DrawString(payInfo._p1.Substring(0, 16), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                        End If
                                        ' Zero values in _p2, _p3 and _p4 leave their columns
                                        ' blank, but _p5 is always printed, even when it is zero.
                                        If payInfo._p2 <> 0 Then
                                            recPrint.X = intLeftMarginHorizontal + intStartPay1Title
                                            ' In piecework mode, a non-zero _p6 is printed
                                            ' together with _p2 in the same column, each value
                                            ' formatted separately.
                                            If blnPrintPieceworkCheck And payInfo._p6 <> 0 Then
                                                C1PdfDocument1.DrawString(Format(payInfo._p2, "") & "" & Format(payInfo._p6, ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                            Else
                                                C1PdfDocument1.DrawString(Format(payInfo._p2, ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                            End If
                                        End If
                                        If payInfo._p3 <> 0 Then
                                            recPrint.X = intLeftMarginHorizontal + intStartPay2Title
                                            C1PdfDocument1.DrawString(CStr(payInfo._p3), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                        End If
                                        If payInfo._p4 <> 0 Then
                                            recPrint.X = intLeftMarginHorizontal + intStartPay3Title
                                            C1PdfDocument1.DrawString(Format(payInfo._p4, ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                        End If
                                        recPrint.X = intLeftMarginHorizontal + intStartPay4Title
                                        C1PdfDocument1.DrawString(Format(payInfo._p5, ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)

                                        ' The row is drawn in the upper stub, then
                                        ' intStubVerticalStart lower in the second copy. Y then
                                        ' returns to the saved upper value plus 15. With format 4
                                        ' and no adjustment, the first row is at 72 and 564, and
                                        ' the next at 87 and 579.
                                        intSaveY = CInt(recPrint.Y)
                                        recPrint.Y = recPrint.Y + intStubVerticalStart

                                        recPrint.X = intLeftMarginHorizontal + intStartPayCodeTitle
                                        If payInfo._p1.Length < 17 Then
                                            C1PdfDocument1.DrawString(payInfo._p1, ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                        Else
                                            C1PdfDocument1.DrawString(payInfo._p1.Substring(0, 16), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                        End If
                                        If payInfo._p2 <> 0 Then
                                            recPrint.X = intLeftMarginHorizontal + intStartPay1Title
                                            If blnPrintPieceworkCheck And payInfo._p6 <> 0 Then
                                                C1PdfDocument1.DrawString(Format(payInfo._p2, "") & "" & Format(payInfo._p6, ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                            Else
                                                C1PdfDocument1.DrawString(Format(payInfo._p2, ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                            End If
                                        End If
                                        If payInfo._p3 <> 0 Then
                                            recPrint.X = intLeftMarginHorizontal + intStartPay2Title
                                            C1PdfDocument1.DrawString(CStr(payInfo._p3), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                        End If
                                        If payInfo._p4 <> 0 Then
                                            recPrint.X = intLeftMarginHorizontal + intStartPay3Title
                                            C1PdfDocument1.DrawString(Format(payInfo._p4, ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                        End If
                                        recPrint.X = intLeftMarginHorizontal + intStartPay4Title
                                        C1PdfDocument1.DrawString(Format(payInfo._p5, ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)

                                        recPrint.Y = intSaveY
                                        recPrint.Y = recPrint.Y + 15
                                    End If
                                    ' Totals are added for every item, including those hidden by
                                    ' the overflow, so the stub totals cover the whole list.
                                    decAmount1 = decAmount1 + payInfo._p3
                                    decAmount2 = decAmount2 + payInfo._p4
                                    decAmount3 = decAmount3 + payInfo._p5
                                Next
                            End If

                            'Deduction section of the stubs.
                            recPrint.Y = intTopMarginVertical + intCheckBottomSectionVerticalStart + 70
                            ' Deductions reuse the same vertical band, starting again at +70, but
                            ' sit in their own columns from margin + 320.
                            lstDeductions = New List(Of Module_PayrollStructures.CheckDedInformationStruct)
                            If NewGetDeductionInformation(lstDeductions, dtDeductions, dtDeductionsYTD, dtAccountCodes, C1FlexGrid1(i, 1).ToString, datCheckDate, strEmployeeNumber) Then
                                colDed = lstDeductions
                                ' Deductions have a fixed limit of 9, whatever the vacation
                                ' setting. Nine items all print, while 10 items print 8 rows plus
                                ' the marker, provided blnPrintMoreLine is still True.
                                intMaxLines = 9
                                blnTooManyLines = CBool(IIf((colDed.Count > intMaxLines), True, False))
                                For Each dedInfo In colDed
                                    intMaxLines = intMaxLines - 1
                                    If intMaxLines < 1 And blnTooManyLines Then
                                        If blnPrintMoreLine Then
                                            recPrint.X = intLeftMarginHorizontal + intStartPay5Title
                                            C1PdfDocument1.DrawString("", ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                            recPrint.Y = recPrint.Y + intStubVerticalStart
                                            C1PdfDocument1.DrawString("", ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                            blnPrintMoreLine = False
                                        End If
                                    Else
                                        recPrint.X = intLeftMarginHorizontal + intStartPay5Title
                                        If dedInfo._p1.Length < 17 Then
                                            C1PdfDocument1.DrawString(dedInfo._p1, ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                        Else
                                            C1PdfDocument1.DrawString(dedInfo._p1.Substring(0, 16), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                        End If
                                        If dedInfo._p2 <> 0 Then
                                            recPrint.X = intLeftMarginHorizontal + intStartDed1Title
                                            C1PdfDocument1.DrawString(Format(dedInfo._p2, ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                        End If
                                        recPrint.X = intLeftMarginHorizontal + intStartDed2Title
                                        C1PdfDocument1.DrawString(Format(dedInfo._p3, ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)

                                        intSaveY = CInt(recPrint.Y)
                                        recPrint.Y = recPrint.Y + intStubVerticalStart

                                        recPrint.X = intLeftMarginHorizontal + intStartPay5Title
                                        If dedInfo._p1.Length < 17 Then
                                            C1PdfDocument1.DrawString(dedInfo._p1, ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                        Else
                                            C1PdfDocument1.DrawString(dedInfo._p1.Substring(0, 16), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                        End If
                                        If dedInfo._p2 <> 0 Then
                                            recPrint.X = intLeftMarginHorizontal + intStartDed1Title
                                            C1PdfDocument1.DrawString(Format(dedInfo._p2, ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                        End If
                                        recPrint.X = intLeftMarginHorizontal + intStartDed2Title
                                        C1PdfDocument1.DrawString(Format(dedInfo._p3, ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)

                                        recPrint.Y = intSaveY
                                        recPrint.Y = recPrint.Y + 15
                                    End If
                                    ' As with earnings, hidden deduction rows still count toward
                                    ' decAmount4 and decAmount5.
                                    decAmount4 = decAmount4 + dedInfo._p2
                                    decAmount5 = decAmount5 + dedInfo._p3
                                Next
                            End If

                            'Vacation and sick time balances.
                            intYTD1 = 0
                            ' All accrual outputs are reset for each check, so values from the
                            ' previous employee never carry over when the calculation is skipped.
                            intYTD2 = 0
                            intAccrualValue1 = 0
                            intAccrualValue2 = 0
                            intAccrualValue3 = 0
                            intAccrualValue4 = 0
                            intVacationMinutes = 0
                            intSickMinutes = 0
                            ' Balances print only when the global setup flag is on, the same flag
                            ' that limits earnings to 8 rows. The upper stub's vacation and sick
                            ' lines go at +190 and +200. Each minute total is converted by
                            ' Module_TimeCard.ConvertMinutesToHours.
                            If Utility.g_blnDefaultPrintVacationAndSickTimeOnChecks_Setup Then
                                PayStub_VacationAndSickTimeCalculation(dtAccruedTime, dtAccruedTimeYTD, dtAccruedTimeSchedules, dtAccrualInfo1, dtAccrualInfo2, dtEmployees, C1FlexGrid1(i, 1).ToString, datCheckDate, strEmployeeNumber, intVacationMinutes, intSickMinutes, intAccrualValue1, intAccrualValue2, intAccrualValue3, intAccrualValue4)
                                recPrint.Y = intTopMarginVertical + intCheckBottomSectionVerticalStart + 190
                                recPrint.X = intLeftMarginHorizontal + intStartPayCodeTitle
                                ' blnPrintPTO only selects which label literal precedes the
                                ' vacation figure. The printed value is the same either way.
                                If blnPrintPTO Then
                                    C1PdfDocument1.DrawString("", ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                Else
                                    C1PdfDocument1.DrawString("", ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                End If
                                recPrint.X = intLeftMarginHorizontal + intStartPay1Title
                                C1PdfDocument1.DrawString(Module_TimeCard.ConvertMinutesToHours(intVacationMinutes, False), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                recPrint.Y = intTopMarginVertical + intCheckBottomSectionVerticalStart + 200
                                recPrint.X = intLeftMarginHorizontal + intStartPayCodeTitle
                                C1PdfDocument1.DrawString("", ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                recPrint.X = intLeftMarginHorizontal + intStartPay1Title
                                C1PdfDocument1.DrawString(Module_TimeCard.ConvertMinutesToHours(intSickMinutes, False), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                ' decAmount1, the sum of the items' _p3, goes in the totals row at
                                ' +210 only when it is non-zero. Unlike the other totals, it is
                                ' printed with CStr rather than Format.
                                recPrint.Y = intTopMarginVertical + intCheckBottomSectionVerticalStart + 210
                                If decAmount1 <> 0 Then
                                    recPrint.X = intLeftMarginHorizontal + intStartPay2Title
                                    C1PdfDocument1.DrawString(CStr(decAmount1), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                End If
                            Else
                                recPrint.Y = intTopMarginVertical + intCheckBottomSectionVerticalStart + 210
                                If decAmount1 <> 0 Then
                                    recPrint.X = intLeftMarginHorizontal + intStartPay2Title
                                    C1PdfDocument1.DrawString(CStr(decAmount1), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                End If
                            End If

                            'Totals.
                            recPrint.Y = intTopMarginVertical + intCheckBottomSectionVerticalStart + 210
                            ' Upper-copy totals row at +210. The sums of _p4 and _p5 go under the
                            ' pay columns and the two deduction sums under the deduction columns,
                            ' always printed even when zero.
                            recPrint.X = intLeftMarginHorizontal + intStartPay3Title
                            C1PdfDocument1.DrawString(Format(decAmount2, ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.X = intLeftMarginHorizontal + intStartPay4Title
                            C1PdfDocument1.DrawString(Format(decAmount3, ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.X = intLeftMarginHorizontal + intStartDed1Title
                            C1PdfDocument1.DrawString(Format(decAmount4, ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.X = intLeftMarginHorizontal + intStartDed2Title
                            C1PdfDocument1.DrawString(Format(decAmount5, ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            ' Moves to the same totals row in the second stub copy.
                            recPrint.Y = recPrint.Y + intStubVerticalStart

                            If Utility.g_blnDefaultPrintVacationAndSickTimeOnChecks_Setup Then
                                ' Stepping back 20 lets the second copy mirror the first. With
                                ' format 3 and no adjustment, the upper totals are at 252 + 210 =
                                ' 462 and the lower totals at 462 + 259 = 721. The lower vacation
                                ' and sick lines land at 701 and 711, matching the upper ones at
                                ' 442 and 452 shifted by 259.
                                recPrint.Y = recPrint.Y - 20
                                recPrint.X = intLeftMarginHorizontal + intStartPayCodeTitle
                                If blnPrintPTO Then
                                    C1PdfDocument1.DrawString("", ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                Else
                                    C1PdfDocument1.DrawString("", ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                End If
                                recPrint.X = intLeftMarginHorizontal + intStartPay1Title
                                C1PdfDocument1.DrawString(Module_TimeCard.ConvertMinutesToHours(intVacationMinutes, False), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                recPrint.Y = recPrint.Y + 10
                                recPrint.X = intLeftMarginHorizontal + intStartPayCodeTitle
                                C1PdfDocument1.DrawString("", ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                recPrint.X = intLeftMarginHorizontal + intStartPay1Title
                                C1PdfDocument1.DrawString(Module_TimeCard.ConvertMinutesToHours(intSickMinutes, False), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                recPrint.Y = recPrint.Y + 10
                                recPrint.X = intLeftMarginHorizontal + intStartPayCodeTitle
                                If decAmount1 <> 0 Then
                                    recPrint.X = intLeftMarginHorizontal + intStartPay2Title
                                    C1PdfDocument1.DrawString(CStr(decAmount1), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                End If
                            Else
                                ' Without balances, the lower totals stay on the row reached after
                                ' the shift, so no step back is taken.
                                recPrint.X = intLeftMarginHorizontal + intStartPayCodeTitle
                                If decAmount1 <> 0 Then
                                    recPrint.X = intLeftMarginHorizontal + intStartPay2Title
                                    C1PdfDocument1.DrawString(CStr(decAmount1), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                End If
                            End If
                            ' Lower-copy totals, with the same values as the upper row.
                            recPrint.X = intLeftMarginHorizontal + intStartPay3Title
                            C1PdfDocument1.DrawString(Format(decAmount2, ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.X = intLeftMarginHorizontal + intStartPay4Title
                            C1PdfDocument1.DrawString(Format(decAmount3, ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.X = intLeftMarginHorizontal + intStartDed1Title
                            C1PdfDocument1.DrawString(Format(decAmount4, ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.X = intLeftMarginHorizontal + intStartDed2Title
                            C1PdfDocument1.DrawString(Format(decAmount5, ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)

                            'Last 4 digits of the social security number, net pay.
                            recPrint.Y = intTopMarginVertical + intCheckBottomSectionVerticalStart + 220
                            ' A new security manager is created for each check. The stored
                            ' employee value is decrypted with Module_MSG.g_MSGText, and only its
                            ' last four characters are printed at margin + 75. Right returns the
                            ' whole string when it is shorter, so a three-character result prints
                            ' all three.
                            recPrint.X = intLeftMarginHorizontal + 75
                            objSecurityManager = New WELSANOR.MainSecurityManager
                            If blnSuppressSSN Then
                            Else
                                ' Runs only when blnSuppressSSN is False and an employee row was
                                ' found. Otherwise nothing is drawn in this spot on either stub
                                ' copy.
                                If rcEmployee.Length <> 0 Then
                                    strSSN = objSecurityManager.StringDecrypt(rcEmployee(0)("") & "", Module_MSG.g_MSGText)
                                    C1PdfDocument1.DrawString("" & Right(strSSN, 4), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                End If
                            End If
                            ' The same payroll flag that replaced the check amount also adds a
                            ' fixed literal at margin + 175 on this row.
                            If Not IsDBNull(rc6(0)("")) Then
                                If CBool(rc6(0)("")) Then
                                    recPrint.X = intLeftMarginHorizontal + 175
                                    C1PdfDocument1.DrawString("", ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                End If
                            End If
                            ' The column 7 grid amount and the net figure computed from the stub
                            ' sums are printed side by side. The net is decAmount3 minus
                            ' decAmount5, for example 1500.00 - 320.25 = 1179.75, and it is never
                            ' compared with column 7.
                            recPrint.X = intLeftMarginHorizontal + intStartDed1Title
                            C1PdfDocument1.DrawString(Format(C1FlexGrid1(i, 7), ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.X = intLeftMarginHorizontal + intStartDed2Title
                            C1PdfDocument1.DrawString(Format(decAmount3 - decAmount5, ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            ' Second stub copy of the same row. The stored value is decrypted
                            ' again, this time into strString.
                            recPrint.Y = recPrint.Y + intStubVerticalStart
                            recPrint.X = intLeftMarginHorizontal + 75
                            If blnSuppressSSN Then
                            Else
                                If rcEmployee.Length <> 0 Then
                                    strString = objSecurityManager.StringDecrypt(rcEmployee(0)("") & "", Module_MSG.g_MSGText)
                                    C1PdfDocument1.DrawString("" & Right(strString, 4), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                End If
                            End If
                            If Not IsDBNull(rc6(0)("")) Then
                                If CBool(rc6(0)("")) Then
                                    recPrint.X = intLeftMarginHorizontal + 175
                                    C1PdfDocument1.DrawString("", ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                                End If
                            End If
                            recPrint.X = intLeftMarginHorizontal + intStartDed1Title
                            C1PdfDocument1.DrawString(Format(C1FlexGrid1(i, 7), ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)
                            recPrint.X = intLeftMarginHorizontal + intStartDed2Title
                            C1PdfDocument1.DrawString(Format(decAmount3 - decAmount5, ""), ItallicTimes8Font, Brushes.Black, recPrint, sgStandardCodeFont)

                            ' Set only after every part of the check is drawn, so the next check
                            ' drawn starts with NewPage.
                            blnPagePrinted = True
                        End If
                    End If
                End If
            Next

            ' Save runs once after the loop, even when no grid row produced a check. It is skipped
            ' entirely if any exception was raised while drawing.
            C1PdfDocument1.Save(strFileTemp)

            'Start the process and wait until it exits.
            Call Module_Main.StartAndWaitProcess(strFileTemp)

        Catch ex As Exception
            ' Any failure, whether from a query, a lookup, a conversion or the save, ends the
            ' batch with this message. The method then returns normally, so the caller cannot tell
            ' from the call that no file was produced.
            MsgBox("Error creating PDF file: " + ex.Message, MsgBoxStyle.Exclamation, Module_MSG.g_MSGText)
        Finally
            ' Disposal runs on success and failure alike. Each Nothing check covers a failure that
            ' happened before the object was created.
            If BoldTimes12Font IsNot Nothing Then BoldTimes12Font.Dispose()
            If BoldTimes10Font IsNot Nothing Then BoldTimes10Font.Dispose()
            If ItallicTimes8Font IsNot Nothing Then ItallicTimes8Font.Dispose()
            If ItallicTimes11Font IsNot Nothing Then ItallicTimes11Font.Dispose()
            If MicrFont IsNot Nothing Then MicrFont.Dispose()
            If sgStandardCodeFont IsNot Nothing Then sgStandardCodeFont.Dispose()
            ' Only the last background image and its stream remain undisposed here, because
            ' earlier pages released theirs before reloading.
            If imgLogo IsNot Nothing Then imgLogo.Dispose()
            If rsLogo IsNot Nothing Then rsLogo.Dispose()
            'Delete the file you created, if it exists.
            If File.Exists(strFileTemp) Then
                ' The temporary PDF exists only from Save until StartAndWaitProcess returns or an
                ' error is reported, after which it is removed here.
                My.Computer.FileSystem.DeleteFile(strFileTemp)
            End If
        End Try

    End Sub

End Module
