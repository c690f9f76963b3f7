' Builds one employee's pay stub as a protected PDF. The caller's C1 PDF document is cleared and
' given a background image from embedded resources. It is then filled with header fields from the
' check register row, with earnings and deduction rows and their totals, and finally saved to
' disk. Every column position is a fixed X offset added to one left margin, so earnings and
' deductions print side by side starting at the same height. GetPayInformation and
' GetDedInformation fill the row lists, and leave balances come from CheckVacationAndSickTimeInfo,
' which wraps CalculateVacationAndSickTime.
Imports WELSANOR
Imports C1.C1Pdf
Imports C1.C1Report
Imports System.Drawing.Printing

Partial Module Module_PrintChecks

    ''' <summary>
    ''' Draws into the caller's document, which is passed ByRef, so the caller holds the filled
    ''' instance afterwards; strFont defaults to Arial and is used for all four fonts below.
    ''' </summary>
    Friend Sub SendingPayStubInformation(ByRef C1PdfDocument1 As C1.C1Pdf.C1PdfDocument, ByVal lngCheckID As Long, ByVal datDate As Date, ByVal strEmployeeID As String, ByVal blnPrintPTO As Boolean, Optional ByVal strFont As String = "Arial")
        Dim datStart As Date
        Dim datEnd As Date

        ' Clearing first stops content left from an earlier call on the same document object from
        ' carrying into this stub.
        C1PdfDocument1.Clear()

        Dim strListingAllDatabases As String
        strListingAllDatabases = Utility.g_strDatabasePath & Utility.g_strMyCompanyID & "*.mdb"

        Dim strFile As String
        ' The output name appends the check date in yyyy-MM-dd form, a dash, the employee ID and
        ' ".pdf" to strListingAllDatabases.
        strFile = strListingAllDatabases & Format(datDate, "yyyy-MM-dd") & "-" & strEmployeeID & ".pdf"

        Dim strImageResource As String
        strImageResource = "PayStubBackground"

        ' Layout numbers are page units: the header starts at intCurrLines (13), and each column X
        ' below is added to rectMargin (25), so the second earnings column sits at 25 + 90 = 115.
        Dim rectMargin As Integer = 25
        Dim intCurrLines As Integer = 13
        Dim intLineIncr As Integer = 5

        Dim intEarnDescX As Integer = 90
        Dim intEarnHourX As Integer = 135
        Dim intEarnRateX As Integer = 175
        Dim intEarnAmounX As Integer = 250

        Dim intDedDescX As Integer = 320
        Dim intDedAmountX As Integer = 420
        Dim intDedYTDX As Integer = 495

        ' Running totals summed over the row loops and printed on the totals line at Y = 710 and
        ' in the net figure beneath it.
        Dim decTotHoursEarn As Decimal = 0
        Dim decTotAmountEarn As Decimal = 0
        Dim decTotYTDEarn As Decimal = 0

        Dim decTotAmountDed As Decimal = 0
        Dim decTotYTDDed As Decimal = 0

        Dim strEmployeeName As String = String.Empty

        ' The image is drawn before any text so that everything later lies on top of it; it is
        ' stretched to the full page rectangle.
        If Len(strImageResource) Then

            Dim knownStream As System.IO.Stream
            knownStream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(strImageResource)

            Dim objImage As Image = Image.FromStream(knownStream)

            C1PdfDocument1.DrawImage(objImage, C1PdfDocument1.PageRectangle)
        End If

        Try

            Dim db As MyDatabaseContext
            db = New MyDatabaseContext(Utility.g_strConnectionString)

            Dim objMainSecurity As WELSANOR.MainSecurityManager
            objMainSecurity = New WELSANOR.MainSecurityManager

            Dim strPass As String
            strPass = ""

            Dim fontBoldSmall As Font
            Dim fontItalic As Font
            Dim fontLittle As Font
            Dim fontLittleSmaller As Font

            fontLittle = New Drawing.Font(strFont, 11)
            fontLittleSmaller = New Drawing.Font(strFont, 9)
            fontBoldSmall = New Drawing.Font(strFont, 11, Drawing.FontStyle.Bold)
            fontItalic = New Drawing.Font(strFont, 11, Drawing.FontStyle.Italic)

            Dim decOTHours As Decimal
            decOTHours = 0

            Dim rect As RectangleF = C1PdfDocument1.PageRectangle

            Dim sf As New StringFormat

            ' First throws when no register row has this Id, so a missing check goes to the Catch
            ' and no PDF is saved.
            Dim objCheckInfo As Object = (From c In db.Main_CheckRegister
                          Where c.Id = lngCheckID
                          Select c).First

            decTotAmountEarn = 0
            decTotAmountDed = 0
            decTotYTDEarn = 0
            decTotYTDDed = 0
            decTotHoursEarn = 0

            If Not objCheckInfo Is Nothing Then

                datEnd = objCheckInfo.IDDate
                ' The year-to-date range starts on January 1 of the IDDate year. Parsing with the
                ' invariant culture keeps "01/01/" read as month/day on any system locale.
                datStart = Date.Parse("01/01/" & datEnd.Year, System.Globalization.CultureInfo.InvariantCulture)

                ' Header trace: the first line at Y = 13 holds the check number at X = 450, and Y
                ' then moves to 23, 33, 45 and 59. Text is left aligned and vertically centered in
                ' a 25-high box.
                rect = New RectangleF(rectMargin, intCurrLines, 1000, 25)
                sf.LineAlignment = StringAlignment.Center
                sf.Alignment = StringAlignment.Near

                rect.X = 450
                C1PdfDocument1.DrawString(objCheckInfo.CheckDetail.CheckNo & "", fontLittleSmaller, Brushes.Black, rect, sf)

                rect.Y = rect.Y + 10

                rect.X = rectMargin
                C1PdfDocument1.DrawString(objCheckInfo.CheckDetail.EmployeeID & "", fontBoldSmall, Brushes.Black, rect, sf)

                rect.X = 450
                C1PdfDocument1.DrawString(objCheckInfo.CheckDetail.PositionCodeID & "", fontLittleSmaller, Brushes.Black, rect, sf)

                rect.Y = rect.Y + 10

                ' X is still 450 from the line above, so the department prints under the position
                ' code at Y = 33.
                C1PdfDocument1.DrawString(objCheckInfo.CheckDetail.Department, fontLittleSmaller, Brushes.Black, rect, sf)

                rect.X = 105
                rect.Y = rect.Y + 12

                C1PdfDocument1.DrawString(objCheckInfo.EmployeeDetail.MMS + "/" + objCheckInfo.EmployeeDetail.UnionCode + "/" +
                   objCheckInfo.EmployeeDetail.LocationCode, fontLittle, Brushes.Black, rect, sf)

                rect.X = 360

                ' Prints the strEmployeeID parameter, not a field read from the register row.
                C1PdfDocument1.DrawString(strEmployeeID, fontLittle, Brushes.Black, rect, sf)


                rect.X = 85
                rect.Y = rect.Y + 14

                C1PdfDocument1.DrawString(objCheckInfo.CheckLine9, fontLittle, Brushes.Black, rect, sf)

                rect.X = 170

                C1PdfDocument1.DrawString(objCheckInfo.CheckLine10, fontLittle, Brushes.Black, rect, sf)

                rect.X = 360
                C1PdfDocument1.DrawString(CDate(objCheckInfo.CheckDate).ToShortDateString, fontLittle, Brushes.Black, rect, sf)

                rect.X = 500

                C1PdfDocument1.DrawString(objCheckInfo.Division & "", fontLittle, Brushes.Black, rect, sf)

                ' Earnings rows begin at 13 + 75 = 88 and step down by 15, so the third row sits
                ' at 118.
                rect.Y = intCurrLines + 75

                Dim strPayrollYear As String = objCheckInfo.PayrollYear

                Dim dblCompletePayCode As New List(Of Module_PayrollStructures.CheckPayInformationStruct)

                If GetPayInformation(dblCompletePayCode, CStr(lngCheckID), strPayrollYear, datStart, datEnd) Then

                    For Each objPay As Module_PayrollStructures.CheckPayInformationStruct In dblCompletePayCode

                        rect.X = rectMargin + intLineIncr
                        ' Text of 16 characters or fewer prints whole; longer text is cut to its
                        ' first 16, so a 20-character value shows only 16.
                        If objPay._p1.Length < 17 Then
                            C1PdfDocument1.DrawString(objPay._p1, fontLittleSmaller, Brushes.Black, rect, sf)
                        Else
                            C1PdfDocument1.DrawString(objPay._p1.Substring(0, 16), fontLittleSmaller, Brushes.Black, rect, sf)

                        End If
                        ' Zero values leave their cell blank, while the last column always prints,
                        ' even as 0.00; "##0.00" turns 7.5 into "7.50".
                        If Not objPay._p2 = 0 Then
                            rect.X = rectMargin + intEarnDescX
                            C1PdfDocument1.DrawString(Format(objPay._p2, "##0.00"), fontLittleSmaller, Brushes.Black, rect, sf)
                        End If

                        If Not objPay._p3 = 0 Then
                            rect.X = rectMargin + intEarnHourX
                            C1PdfDocument1.DrawString(objPay._p3, fontLittleSmaller, Brushes.Black, rect, sf)
                        End If

                        If Not objPay._p4 = 0 Then
                            rect.X = rectMargin + intEarnRateX
                            C1PdfDocument1.DrawString(Format(objPay._p4, "#,##0.00"), fontLittleSmaller, Brushes.Black, rect, sf)
                        End If

                        rect.X = rectMargin + intEarnAmounX
                        C1PdfDocument1.DrawString(Format(objPay._p5, "#,##0.00"), fontLittleSmaller, Brushes.Black, rect, sf)

                        rect.Y = rect.Y + 15
                        ' These three sums feed the totals line; each is added for every row,
                        ' including rows whose cells were left blank.
                        decTotHoursEarn += objPay._p3
                        decTotAmountEarn += objPay._p4
                        decTotYTDEarn += objPay._p5

                    Next objPay

                End If

                ' Deduction rows restart at Y = 88, with columns from 25 + 320 = 345, so they sit
                ' beside the earnings rows.
                rect.Y = intCurrLines + 75

                Dim dblCompleteDedCode As New List(Of Module_PayrollStructures.CheckDedInformationStruct)

                If GetDedInformation(dblCompleteDedCode, CStr(lngCheckID), strPayrollYear, datStart, datEnd) Then

                    For Each objded As Module_PayrollStructures.CheckDedInformationStruct In dblCompleteDedCode

                        rect.X = rectMargin + intDedDescX

                        ' Same 16-character cut as the earnings rows; a zero _p2 leaves the amount
                        ' cell blank, while _p3 always prints at X = 520.
                        If objded._p1.Length < 17 Then
                            C1PdfDocument1.DrawString(objded._p1, fontLittleSmaller, Brushes.Black, rect, sf)
                        Else
                            C1PdfDocument1.DrawString(objded._p1.Substring(0, 16), fontLittleSmaller, Brushes.Black, rect, sf)
                        End If
                        If Not objded._p2 = 0 Then
                            rect.X = rectMargin + intDedAmountX
                            C1PdfDocument1.DrawString(Format(objded._p2, "#,##0.00"), fontLittleSmaller, Brushes.Black, rect, sf)
                        End If


                        rect.X = rectMargin + intDedYTDX
                        C1PdfDocument1.DrawString(Format(objded._p3, "#,##0.00"), fontLittleSmaller, Brushes.Black, rect, sf)

                        rect.Y = rect.Y + 15
                        decTotAmountDed += objded._p2
                        decTotYTDDed += objded._p3

                    Next objded

                End If

                Dim intNumberOfVacationHours As Integer = 0
                Dim intNumberOfSickHours As Integer = 0

                ' The leave lines and the hours total are drawn only when this setup flag is on;
                ' otherwise both counts stay 0 and are not shown.
                If Utility.g_blnDefaultPrintVacationAndSickTimeOnChecks_Setup Then
                    Call CheckVacationAndSickTimeInfo(strPayrollYear, datEnd, intNumberOfVacationHours, intNumberOfSickHours)

                    rect.Y = 680
                    rect.X = rectMargin
                    ' blnPrintPTO only changes the label; the value drawn beside it is the same
                    ' vacation count either way.
                    If blnPrintPTO Then
                        C1PdfDocument1.DrawString("PTO Available", fontLittleSmaller, Brushes.Black, rect, sf)
                    Else
                        C1PdfDocument1.DrawString("Vacation Available", fontLittleSmaller, Brushes.Black, rect, sf)
                    End If
                    rect.X = rectMargin + intEarnDescX
                    ' The count goes through ConvertMinutesToHours with False before drawing, at X
                    ' = 115 on the line at Y = 680.
                    C1PdfDocument1.DrawString(ConvertMinutesToHours(intNumberOfVacationHours, False), fontLittleSmaller, Brushes.Black, rect, sf)


                    rect.Y = 690
                    rect.X = rectMargin
                    C1PdfDocument1.DrawString("Sick Leave Avaiable", fontLittleSmaller, Brushes.Black, rect, sf)

                    rect.X = rectMargin + intEarnDescX
                    C1PdfDocument1.DrawString(ConvertMinutesToHours(intNumberOfSickHours, False), fontLittleSmaller, Brushes.Black, rect, sf)

                    rect.Y = 710
                    If Not decTotHoursEarn = 0 Then

                        rect.X = rectMargin + intEarnHourX
                        C1PdfDocument1.DrawString(decTotHoursEarn, fontLittleSmaller, Brushes.Black, rect, sf)

                    End If
                End If

                ' Y is set again because the block above runs only with the flag on; the amount,
                ' YTD and deduction totals print on this line either way.
                rect.Y = 710


                rect.X = rectMargin + intEarnRateX
                C1PdfDocument1.DrawString(Format(decTotAmountEarn, "#,##0.00"), fontLittleSmaller, Brushes.Black, rect, sf)

                rect.X = rectMargin + intEarnAmounX
                C1PdfDocument1.DrawString(Format(decTotYTDEarn, "#,##0.00"), fontLittleSmaller, Brushes.Black, rect, sf)

                rect.X = rectMargin + intDedAmountX
                C1PdfDocument1.DrawString(Format(decTotAmountDed, "#,##0.00"), fontLittleSmaller, Brushes.Black, rect, sf)

                rect.X = rectMargin + intDedYTDX
                C1PdfDocument1.DrawString(Format(decTotYTDDed, "#,##0.00"), fontLittleSmaller, Brushes.Black, rect, sf)

                rect.Y = 730
                rect.X = 100
                ' The name is decrypted with MainSecurityManager keyed by g_MSGText. Its last four
                ' characters become strPass, which is drawn here as a hint and later set as the
                ' owner password. VB Right returns the whole string when it is shorter, so a
                ' three-character name gives all three.
                strEmployeeName = objMainSecurity.StringDecrypt(objCheckInfo.EmployeeDetail.EmployeeName, g_MSGText)
                strPass = Right(strEmployeeName, 4)
                C1PdfDocument1.DrawString("DOB (last 4 digits of first name backwards) = " & strPass, fontLittleSmaller, Brushes.Black, rect, sf)

                ' The estimate note shares the Y = 730 line with the hint, starting at X = 200.
                If objCheckInfo.Future Then
                    rect.X = 200
                    C1PdfDocument1.DrawString("This stub is purely an estimate of the hours worked - not actually paid yet.", fontLittleSmaller, Brushes.Black, rect, sf)
                End If

                rect.X = rectMargin + intDedAmountX
                ' MIRCash prints in the deduction amount column on the bottom line.
                C1PdfDocument1.DrawString(Format(objCheckInfo.MIRCash, "#,##0.00"), fontLittleSmaller, Brushes.Black, rect, sf)

                rect.X = rectMargin + intDedYTDX
                ' Net figure is YTD earnings total minus YTD deduction total; for example,
                ' 1,200.00 − 300.00 prints 900.00 under the deduction YTD column.
                C1PdfDocument1.DrawString(Format(decTotYTDEarn - decTotYTDDed, "#,##0.00"), fontLittleSmaller, Brushes.Black, rect, sf)

            End If


            ' Security is set before Save so the written file carries it. Printing, content
            ' editing and annotation editing are all disallowed.
            C1PdfDocument1.Security.OwnerPassword = strPass
            C1PdfDocument1.Security.UserPassword = "<PDF_USER_PASSWORD>"
            C1PdfDocument1.Security.AllowEditAnnotations = False
            C1PdfDocument1.Security.AllowEditContent = False
            C1PdfDocument1.Security.AllowPrint = False
            C1PdfDocument1.Save(strFile)


        Catch ex As System.Exception
            ' Any failure from the query through the save is reported as ex.Message in a box
            ' titled with g_MSGText. The exception is not rethrown, so the caller continues with
            ' the next call.
            MsgBox("From SendingPayStubInformation - Error Printing Some Checks:  " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

    ''' <summary>
    ''' Runs CalculateVacationAndSickTime and returns only the two available counts through the
    ''' ByRef parameters. The prorate and total-minute values it also fills stay in these locals and
    ''' are dropped on return.
    ''' </summary>
    Private Sub CheckVacationAndSickTimeInfo(ByVal strEmpID As String, ByVal datAsOfDate As Date, ByRef intVacAvailable As Integer, ByRef intSickAvailable As Integer)
        Dim intVacationProrRate As Integer = 0
        Dim intSickProrRate As Integer = 0
        Dim intTotalVacMin As Integer = 0
        Dim intTotalSickMin As Integer = 0

        CalculateVacationAndSickTime(strEmpID, datAsOfDate, intVacAvailable, intSickAvailable, intVacationProrRate, intSickProrRate, intTotalVacMin, intTotalSickMin)


    End Sub


End Module
