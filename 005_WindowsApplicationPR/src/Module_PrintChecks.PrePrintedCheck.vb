' Builds a PDF of checks for pre-printed forms from the visible rows of a grid, then saves it to a
' fixed file, passes that file to StartAndWaitProcess and deletes it in the Finally block. The
' routine first reads the year-to-date and period tables once. For each grid row it picks that
' check's rows with DataTable.Select and draws the check face and two detail sections at fixed
' coordinates, the second section always 261 points below the first. Pay lines come from
' NewGetPayInformation and deductions from NewGetDeductionInformation. When the vacation-and-sick
' setup flag is on, hour totals come from PayStub_VacationAndSickTimeCalculation. Every position
' is shifted by the offsets returned through GetAdjustCheckInformation, and any exception after
' the fonts are created ends the run in a message box.
Imports System.IO
Imports System.Reflection
Imports System.Math
Imports C1.C1Pdf
Imports C1.C1Report
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Command
Imports C1.Win.C1Input
Imports C1.Win.C1List



Partial Module Module_PrintChecks

#Region " Declarations "

'=====================================================================================================================
    ' Code routines added to produce "new" format for the Standard Check.
'=====================================================================================================================
    Friend Sub NewPrintPrePrintedCheck(ByRef C1PdfDocument1 As C1PdfDocument, _
                                       ByVal intCheckFormatPR As Integer, _
                                       ByVal C1FlexGrid1 As C1FlexGrid, _
                                       ByVal datFirstDay As Date, _
                                       ByVal datLastDay As Date, _
                                       ByVal lngIdSignature As Long, _
                                       ByVal blnPrintPTO As Boolean, _
                                       ByVal blnPrintDollarSign As Boolean, _
                                       ByVal strMemo As String, _
                                       ByVal strFont As String, _
                                       ByVal blnPrintAddress As Boolean, _
                                       ByVal blnPrintPieceworkCheck As Boolean, _
                                       ByVal blnSuppressSSN As Boolean)

        ' Clear drops whatever an earlier call drew into the same document object, so the saved
        ' PDF holds only the checks from this run.
        C1PdfDocument1.Clear()

        ' The path has a leading backslash and no drive letter, so it resolves against the root of
        ' the current drive rather than the application folder.
        Dim strFinalDir As String = "\PDFEmployeePaySheets"

        ' The folder is created only when it is missing, so later runs reuse it.
        If Directory.Exists(strFinalDir) = False Then
            System.IO.Directory.CreateDirectory(strFinalDir)
        End If

        ' Every run writes to this one file name, and the Finally block at the end deletes it
        ' whether or not the run succeeded.
        Dim strFileTest As String = strFinalDir & "\NewStandardCheck.pdf"

        ' intX1 to intX8 are column offsets added to intX0. intX1 to intX5 place the pay-line
        ' fields and intX6 to intX8 the deduction fields. intX4, intX5, intX7 and intX8 also place
        ' the totals row.
        Dim intX1 As Integer
        Dim intX2 As Integer
        Dim intX3 As Integer
        Dim intX4 As Integer
        Dim intX5 As Integer
        Dim intX6 As Integer
        Dim intX7 As Integer
        Dim intX8 As Integer

        ' Running totals for one check. dblTotal1F, dblTotal2G and dblTotal3H sum the pay lines'
        ' _p3, _p4 and _p5. dblTotal1D and dblTotal3P sum the deductions' _p2 and _p3. dblTotal3H
        ' minus dblTotal3P is printed as the last figure on each section.
        Dim dblTotal1F As Decimal
        Dim dblTotal2G As Decimal
        Dim dblTotal3H As Decimal
        Dim dblTotal1D As Decimal
        Dim dblTotal3P As Decimal

        Dim intPOX As Integer
        Dim intPOY As Integer

        ' Both offsets start at 0 and are handed to GetAdjustCheckInformation with the check
        ' format number. Whatever values they hold afterwards shift the background image and every
        ' drawn field, but not the signature, whose box is placed at fixed coordinates.
        intPOX = 0
        intPOY = 0
        GetAdjustCheckInformation(CStr(intCheckFormatPR), intPOX, intPOY)

        Dim PenColor As Pen = System.Drawing.Pens.Blue
        Dim strJPG As String = String.Empty
        Dim imageWatermark As Image
        Dim imageSignature As Image = Nothing

        Dim Location1 As RectangleF
        Dim SignLocation As New RectangleF()

        ' Origin for all field positions. Example: intPOX = 10 and intPOY = 5 give intX0 = 35 and
        ' intY0 = 5, so the top date at intX0 + 480 is drawn at x = 515.
        Dim intX0 As Integer = 25 + intPOX
        Dim intY0 As Integer = 0 + intPOY

        Dim intThirdZero As Integer = 0
        Dim intFourthZero As Integer = 0
        Dim intFirstZero As Integer = 0
        Dim intRowY As Integer = 0

        ' With no adjustment (intX0 = 25), the pay columns fall at x = 30, 115, 160, 200 and 275,
        ' and the deduction columns at x = 345, 445 and 520.
        intX1 = 5
        intX2 = 90
        intX3 = 135
        intX4 = 175
        intX5 = 250
        intX6 = 320
        intX7 = 420
        intX8 = 495

        ' This is just a preset so there won't be any duplicate entries.
        dblTotal1F = 0.0 : dblTotal2G = 0.0 : dblTotal3H = 0.0 : dblTotal1D = 0.0 : dblTotal3P = 0.0

        Dim strMessage As String = String.Empty

        ' Vertical anchors. intFirstZero (20) is the base for the check face and intThirdZero
        ' (250) the base for the upper detail section. intFourthZero (261) is the distance from
        ' each upper-section line to its copy in the lower section. Example: the first pay line
        ' sits at intY0 + 320 and its copy at intY0 + 581.
        intThirdZero = 250
        intFourthZero = 261
        intFirstZero = 20
        ' Name of a manifest resource embedded in the running assembly. It is read as the
        ' full-page background image.
        strJPG = "WindowsApplication_PR.pic001.jpg"

        ' The background fills a page-sized rectangle moved by the same offsets as the text, so
        ' image and fields shift together.
        Location1 = C1PdfDocument1.PageRectangle
        Location1.X = intPOX
        Location1.Y = intPOY

        ' An empty RectangleF inflated by (80, 20) becomes 160 wide and 40 tall at (-80, -20).
        ' Setting X and Y then moves that 160 x 40 box to (350, 150), independent of intPOX and
        ' intPOY.
        SignLocation.Inflate(80, 20)
        SignLocation.X = 350
        SignLocation.Y = 150


        ' The first page is decorated here, before the loop. Pages added later get the same
        ' background and signature when the loop starts a new page.
        If Not Len(strJPG) = 0 Then
            ' The resource must exist in the assembly. If it does not, the stream is Nothing and
            ' Image.FromStream throws here, before the Try block, so the error reaches the caller
            ' rather than the message box below.
            Dim myStream As Stream = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(strJPG)
            imageWatermark = Image.FromStream(myStream)

            C1PdfDocument1.DrawImage(imageWatermark, Location1)
            ' imageSignature is passed to GetImageFromDB with lngIdSignature once, and the same
            ' image is then reused on every page.
            GetImageFromDB(imageSignature, lngIdSignature)      'Get signature from DB.

            ' m_PrintSignature is module-level state set outside this method. When it is False,
            ' the signature box stays empty on every page.
            If m_PrintSignature Then
                C1PdfDocument1.DrawImage(imageSignature, SignLocation)    'Adding signature to be printed if True
            End If
        End If

        Dim F9 As Font
        Dim F12B As Font
        Dim objFonts As Font


        Try
            ' F9 and F12B are 11 point (regular and bold) despite their names, and objFonts is 9
            ' point. F9 carries the name, date and amount lines, and objFonts carries the detail
            ' and totals lines.
            F9 = New Font(strFont, 11)
            objFonts = New Font(strFont, 9)
            F12B = New Font(strFont, 11, FontStyle.Bold)

            Dim F12I As Font = New Font(strFont, 11, FontStyle.Italic)

            Dim strRowFilter As String = String.Empty
            Dim strSS As String = String.Empty
            Dim datYear As Date
            Dim datCheckDate As Date

            ' Joining "01/01/" with the year and assigning the result to a Date relies on implicit
            ' string conversion. Because day and month are both 1, the result is January 1 of
            ' datFirstDay's year under either day-first or month-first culture rules.
            datYear = "01/01/" & datFirstDay.Year
            Dim strFilter As String = String.Empty

            strFilter = "tblEmployee_CheckNumber ='z'"
            ' Each lookup table is fetched once here, before the loop. Every check then searches
            ' these in-memory tables with Select instead of querying again.
            Dim eop As DataTable = QueryDatabaseForTable("tblEmployee_CheckNumber", strFilter)

            strFilter = "tblCheck_Recipient_CityState ='z'"
            Dim empCty As DataTable = QueryDatabaseForTable("tblCheck_Recipient_CityState", strFilter)

            strFilter = "tblPaystubBenefit_CheckNumber ='z'"
            Dim linkBnft As DataTable = QueryDatabaseForTable("tblPaystubBenefit_CheckNumber", strFilter)

            ' Dates enter the SQL text as yyyy-MM-dd strings, whatever the client culture, so the
            ' database reads them the same way and the ranges do not shift or fail.
            strFilter = _
            "SELECT * FROM dbo.tblPaystub_Container_Classification " & _
            "WHERE tblPaystubGrouping_CheckNumber = 'zz' AND tblPaystub_Container_Classification_Date Between '" & datYear.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' And '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"
            ' This query, like most of the date-ranged ones, reads from January 1 of datFirstDay's
            ' year through datLastDay. That gives year-to-date rows for the detail routines.
            Dim tblPaystub_Container_Classification As DataTable = QueryDatabaseForTable("tblPaystub_Container_Classification", strFilter)

            strFilter = _
            "SELECT * FROM dbo.tblPayStubHours_CheckNumber " & _
            "WHERE tblPaystubHours_Date Between '" & datYear.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' And '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"
            Dim tblPayStubHours_CheckNumber As DataTable = QueryDatabaseForTable("tblPayStubHours_CheckNumber", strFilter)

            strFilter = _
            "SELECT * FROM dbo.tblPaystubEarns_CheckNumber " & _
            "WHERE tblPaystubEarns_Date Between '" & datFirstDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' And '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' " & _
            "AND tblPaystubEarns_DetailDifferentiationID <> 888 "
            ' Only the earnings query is bounded by datFirstDay rather than the start of the year,
            ' and it leaves out rows whose DetailDifferentiationID is 888. This table decides
            ' which grid rows print, because a check with no match here is skipped.
            Dim tblPaystubEarns_CheckNumber As DataTable = QueryDatabaseForTable("tblPaystubEarns_CheckNumber", strFilter)

            strFilter = _
            "SELECT * FROM dbo.tblPaystubEarnsTotalArrear_CheckNumber " & _
            "WHERE tblPaystubEarnsTotalArrear_Date Between '" & datYear.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' And '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"
            Dim tblPaystubEarnsTotalArrear_CheckNumber As DataTable = QueryDatabaseForTable("tblPaystubEarnsTotalArrear_CheckNumber", strFilter)

            strFilter = _
            "SELECT * FROM dbo.tblPaystubBenefit_CheckNumber " & _
            "WHERE tblPaystubBenefit_Date Between '" & datYear.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' And '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"
            Dim tblPaystubBenefit_CheckNumber As DataTable = QueryDatabaseForTable("tblPaystubBenefit_CheckNumber", strFilter)

            strFilter = _
            "SELECT * FROM dbo.tblPaystubDeductions_CheckNumber " & _
            "WHERE tblPaystubDeductions_Date Between '" & datYear.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' And '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"
            Dim tblPaystubDeductions_CheckNumber As DataTable = QueryDatabaseForTable("tblPaystubDeductions_CheckNumber", strFilter)

            strFilter = _
            "SELECT * FROM dbo.tblPaystubDeductionsTotalArrear_CheckNumber " & _
            "WHERE tblPaystubDeductionsTotalArrear_Date Between '" & datYear.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' And '" & datLastDay.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "'"
            Dim tblPaystubDeductionsTotalArrear_CheckNumber As DataTable = QueryDatabaseForTable("tblPaystubDeductionsTotalArrear_CheckNumber", strFilter)

            strFilter = "tblPaystubSupplyPay_CheckNumber ='z'"
            Dim tblPaystubSupplyPay_CheckNumber As DataTable = QueryDatabaseForTable("tblPaystubSupplyPay_CheckNumber", strFilter)

            'Getting the employee form tables.
            strFilter = "EmployeeAddress ='z'"
            Dim E As DataTable = QueryDatabaseForTable("EmployeeAddress", strFilter)
            'Getting the client form tables.
            strFilter = "Client ='z'"
            Dim C As DataTable = QueryDatabaseForTable("Client", strFilter)

            strFilter = "EmployeeAccrual ='z'"
            ' E, C and Accrual are not read in this method. E goes to the pay and deduction
            ' routines, and C and Accrual to the vacation calculation.
            Dim Accrual As DataTable = QueryDatabaseForTable("EmployeeAccrual", strFilter)

            'Query's for row selection.
            Dim drJob() As System.Data.DataRow
            Dim drName() As System.Data.DataRow
            Dim drAccount() As System.Data.DataRow
            Dim drEmployee() As System.Data.DataRow
            Dim strClientID As String

            Dim regpayHrPr2 As Decimal = 0.0
            Dim strKeyNumber As String = String.Empty
            ' Location is the moving cursor for every DrawString call. Its X and Y are reassigned
            ' before each field, and its size is reset at the start of each check.
            Dim Location As RectangleF = C1PdfDocument1.PageRectangle
            Dim sf As New StringFormat()
            ' Stays False until one check has been drawn. From then on each printed check begins
            ' with NewPage, so the first check uses the page that already carries its background.
            Dim blnIsCheckPerCheckStart As Boolean = False

            'Loop through the data in the FlexGrid checking retrieved data against flexGrid entries.
            For intFirstDimension As Integer = 1 To C1FlexGrid1.Rows.Count - 1   'Last Grid number.
                ' Only rows whose Visible is True produce output. Hidden rows get no page and do
                ' not affect any totals.
                If C1FlexGrid1.Rows(intFirstDimension).Visible Then
                    ' This is the employee check control number.
                    strKeyNumber = C1FlexGrid1(intFirstDimension, 1).ToString

                    ' Totals restart for each check, so one check's stub never carries another
                    ' check's sums.
                    dblTotal1F = 0.0 : dblTotal2G = 0.0 : dblTotal3H = 0.0 : dblTotal1D = 0.0 : dblTotal3P = 0.0

                    ' The key is appended without quotes, so Select reads it as a numeric literal,
                    ' and the key must be numeric for the filter to parse.
                    strRowFilter = "tblPaystubSupplyPay_CheckNumber = " & C1FlexGrid1(intFirstDimension, 1).ToString

                    drAccount = tblPaystubEarns_CheckNumber.Select(strRowFilter)
                    ' A check with no earnings rows in the period is skipped entirely. It gets no
                    ' page and does not change the new-page flag.
                    If Not drAccount.Length = 0 Then
                        ' strClientID and datCheckDate come from the first matching earnings row
                        ' only. Any later rows for the same check are not consulted here.
                        strClientID = CStr(drAccount(0).Item("tblClient_ID_Client"))
                        ' Check Date
                        datCheckDate = CDate(drAccount(0).Item("tblPaystub_Container_Classification_Date"))
                        strRowFilter = "tblClient_ID_Client = " & drAccount(0).Item("tblClient_ID_Client")

                        ' The check prints only if empCty has a row for this client. drJob(0)
                        ' later supplies the distribution code and account lines.
                        drJob = empCty.Select(strRowFilter)
                        If Not drJob.Length = 0 Then

                            ' Page breaks are added before each check rather than after it, so the
                            ' document does not end with a blank page.
                            If blnIsCheckPerCheckStart Then
                                C1PdfDocument1.NewPage()
                                ' Repeats the first-page decoration. The background is reloaded
                                ' from the resource and disposed with its stream once drawn, while
                                ' imageSignature is kept for reuse.
                                If Not Len(strJPG) = 0 Then
                                    Dim myStream As Stream = System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(strJPG)
                                    imageWatermark = Image.FromStream(myStream)

                                    C1PdfDocument1.DrawImage(imageWatermark, Location1)
                                    imageWatermark.Dispose()
                                    myStream.Dispose()
                                    If m_PrintSignature Then
                                        C1PdfDocument1.DrawImage(imageSignature, SignLocation)    'Adding signature here will be printed.
                                    End If
                                End If
                            End If

                            ' Each field is drawn into a 1000 x 25 box. With LineAlignment Center,
                            ' the text sits vertically centred in the 25 points below Location.Y,
                            ' and Near alignment starts it at Location.X.
                            Location = New RectangleF(0, 0, 1000, 25)
                            sf.LineAlignment = StringAlignment.Center
                            sf.Alignment = StringAlignment.Near

                            strRowFilter = "tblEmployee_CheckNumber = " & strClientID
                            ' drEmployee may be empty. Every use of it below is either inside a
                            ' Length test or wrapped in If(...) that falls back to an empty
                            ' string.
                            drEmployee = eop.Select(strRowFilter)
                            ' The top date sits at intY0 + 50. It is taken from grid column 3 and
                            ' formatted with the current culture's short date pattern.
                            Location.Y = intY0 + intFirstZero + 30
                            Location.X = intX0 + 480
                            C1PdfDocument1.DrawString(CDate(C1FlexGrid1(intFirstDimension, 3)).ToShortDateString(), F9, Brushes.Black, Location, sf)
                            ' The payee line is at intY0 + 85 and the amount line at intY0 + 110.
                            ' The three branches below differ only in the amount text.
                            Location.Y = intY0 + intFirstZero + 65

                            ' Three cases for the zero flag. DBNull and False both print the grid
                            ' amount and its words. True prints a bare "$" or nothing, plus
                            ' "*****ZERO CHECK*****" in place of the words. Without the dollar
                            ' sign, False prefixes the amount with "**" while DBNull adds no
                            ' prefix.
                            If Not IsDBNull(drAccount(0).Item("tblPaystubBenefit_CheckNumber_Zero")) Then
                                If CBool(drAccount(0).Item("tblPaystubBenefit_CheckNumber_Zero")) Then
                                    Location.X = intX0 + 60
                                    ' Grid column 6 is used when it has non-blank text. Otherwise
                                    ' the tblClient_UpdateSubtitle value from drEmployee is used,
                                    ' or nothing when drEmployee is empty. The same rule repeats
                                    ' for every name line below.
                                    If C1FlexGrid1(intFirstDimension, 6).ToString.Trim.Length > 0 Then
                                        C1PdfDocument1.DrawString(C1FlexGrid1(intFirstDimension, 6).ToString, F9, Brushes.Black, Location, sf)
                                    Else
                                        C1PdfDocument1.DrawString(If(drEmployee.Length > 0, drEmployee(0).Item("tblClient_UpdateSubtitle").ToString, "") & "", F9, Brushes.Black, Location, sf)
                                    End If
                                    Location.X = intX0 + 480
                                    If blnPrintDollarSign Then
                                        C1PdfDocument1.DrawString("$", F9, Brushes.Black, Location, sf)
                                    Else
                                        C1PdfDocument1.DrawString("", F9, Brushes.Black, Location, sf)
                                    End If
                                    Location.Y = intY0 + intFirstZero + 90
                                    Location.X = intX0 + 30
                                    C1PdfDocument1.DrawString("*****ZERO CHECK*****", F9, Brushes.Black, Location, sf)

                                Else
                                    Location.X = intX0 + 60
                                    If C1FlexGrid1(intFirstDimension, 6).ToString.Trim.Length > 0 Then
                                        C1PdfDocument1.DrawString(C1FlexGrid1(intFirstDimension, 6).ToString, F9, Brushes.Black, Location, sf)
                                    Else
                                        C1PdfDocument1.DrawString(If(drEmployee.Length > 0, drEmployee(0).Item("tblClient_UpdateSubtitle").ToString, "") & "", F9, Brushes.Black, Location, sf)
                                    End If
                                    Location.X = intX0 + 480
                                    If blnPrintDollarSign Then
                                        ' The grid text is printed as it stands, so "1234.56" in
                                        ' column 7 appears as "$1234.56".
                                        strMessage = "$" & C1FlexGrid1(intFirstDimension, 7).ToString
                                        C1PdfDocument1.DrawString(strMessage, F9, Brushes.Black, Location, sf)
                                    Else
                                        strMessage = "**" & C1FlexGrid1(intFirstDimension, 7).ToString
                                        C1PdfDocument1.DrawString(strMessage, F9, Brushes.Black, Location, sf)
                                    End If
                                    Location.Y = intY0 + intFirstZero + 90
                                    Location.X = intX0 + 30
                                    ' Val reads only the leading numeric part of the grid text
                                    ' before ConvertNumberToStringInfo receives it. The amount
                                    ' must therefore be plain digits with an optional decimal
                                    ' point: "1,234.56" would become 1.
                                    strMessage = ConvertNumberToStringInfo(CStr(Val(C1FlexGrid1(intFirstDimension, 7))))
                                    C1PdfDocument1.DrawString(strMessage, F9, Brushes.Black, Location, sf)
                                End If
                            Else
                                Location.X = intX0 + 60
                                If C1FlexGrid1(intFirstDimension, 6).ToString.Trim.Length > 0 Then
                                    C1PdfDocument1.DrawString(C1FlexGrid1(intFirstDimension, 6).ToString, F9, Brushes.Black, Location, sf)
                                Else
                                    C1PdfDocument1.DrawString(If(drEmployee.Length > 0, drEmployee(0).Item("tblClient_UpdateSubtitle").ToString, "") & "", F9, Brushes.Black, Location, sf)
                                End If
                                Location.X = intX0 + 480
                                If blnPrintDollarSign Then
                                    strMessage = "$" & C1FlexGrid1(intFirstDimension, 7).ToString
                                    C1PdfDocument1.DrawString(strMessage, F9, Brushes.Black, Location, sf)
                                Else
                                    strMessage = "" & C1FlexGrid1(intFirstDimension, 7).ToString
                                    C1PdfDocument1.DrawString(strMessage, F9, Brushes.Black, Location, sf)
                                End If
                                Location.Y = intY0 + intFirstZero + 90
                                Location.X = intX0 + 30
                                strMessage = ConvertNumberToStringInfo(CStr(Val(C1FlexGrid1(intFirstDimension, 7))))
                                C1PdfDocument1.DrawString(strMessage, F9, Brushes.Black, Location, sf)
                            End If
                            ' Resets X for the optional address block. Y is set inside the block.
                            Location.X = intX0 + 60

                            If Not drEmployee.Length = 0 Then
                                ' drName is found through the client ID stored on the employee
                                ' row, not through strClientID.
                                strRowFilter = "tblClient_ID_Client = " & drEmployee(0).Item("tblEmployee_CheckNumber_ClientID")
                                drName = linkBnft.Select(strRowFilter)

                                ' The address block needs both the flag and a matching row.
                                ' Otherwise the lines from +130 to +160 below intY0 + 20 stay
                                ' blank.
                                If blnPrintAddress And Not drName.Length = 0 Then
                                    ' The name is drawn at +130 and the first address line at
                                    ' +140. Then either a second line at +150 and the city at
                                    ' +160, or the city alone at +150.
                                    Location.Y = intY0 + intFirstZero + 130

                                    If C1FlexGrid1(intFirstDimension, 6).ToString.Trim.Length > 0 Then
                                        C1PdfDocument1.DrawString(C1FlexGrid1(intFirstDimension, 6).ToString, F9, Brushes.Black, Location, sf)
                                    Else
                                        C1PdfDocument1.DrawString(drEmployee(0).Item("tblClient_UpdateSubtitle").ToString & "", F9, Brushes.Black, Location, sf)
                                    End If

                                    ' Appending "" turns a DBNull address into an empty string, so
                                    ' a missing address prints as a blank line.
                                    strMessage = drName(0).Item("tblCheck_Recipient_Address") & ""
                                    Location.Y = intY0 + intFirstZero + 140
                                    C1PdfDocument1.DrawString(strMessage, objFonts, Brushes.Black, Location, sf)

                                    Location.Y = intY0 + intFirstZero + 150
                                    strMessage = drName(0).Item("tblCheck_Recipient_Address2") & ""
                                    ' Length is tested after the DBNull conversion, so both a
                                    ' missing and an empty second line take the shorter layout.
                                    If strMessage.Length > 0 Then
                                        C1PdfDocument1.DrawString(strMessage, objFonts, Brushes.Black, Location, sf)
                                        Location.Y = intY0 + intFirstZero + 160
                                        ' The city line moves down to +160 only when a second
                                        ' address line was printed. Otherwise it takes +150. Mid
                                        ' keeps the first 5 characters of Zip, so "12345-6789"
                                        ' prints as "12345". A DBNull Zip prints as an empty zip.
                                        strMessage = drName(0).Item("tblCheck_Recipient_CityStateZip") & "" & _
                                                     drName(0).Item("CityState") & " " & Mid(drName(0).Item("Zip") & "", 1, 5)
                                        C1PdfDocument1.DrawString(strMessage, objFonts, Brushes.Black, Location, sf)
                                    Else
                                        strMessage = drName(0).Item("tblCheck_Recipient_CityStateZip") & "" & _
                                                     drName(0).Item("CityState") & " " & Mid(drName(0).Item("Zip") & "", 1, 5)
                                        C1PdfDocument1.DrawString(strMessage, objFonts, Brushes.Black, Location, sf)
                                    End If

                                End If
                            End If

                            '====================================================
                            'Add the distribution code, department, and location.
                            Location.X = intX0 + 20
                            Location.Y = intY0 + intFirstZero + 180
                            ' The memo is drawn unchanged at intY0 + 200, in the 9 point font.
                            C1PdfDocument1.DrawString(strMemo, objFonts, Brushes.Black, Location, sf)

                            ' The distribution code and client account from drJob(0) are drawn at
                            ' +15, +25 and +35 below intThirdZero, each again 261 points lower.
                            ' Both values therefore appear three times in each section.
                            Location.Y = intY0 + intThirdZero + 15
                            Location.X = intX0 + 425

                            C1PdfDocument1.DrawString(drJob(0).Item("tblPaystubBenefit_DistributionCode").ToString & "", objFonts, Brushes.Black, Location, sf)
                            Location.Y = Location.Y + intFourthZero
                            C1PdfDocument1.DrawString(drJob(0).Item("tblPaystubBenefit_Client_Account").ToString & "", objFonts, Brushes.Black, Location, sf)
                            '===========================================================================================================

                            Location.Y = intY0 + intThirdZero + 25
                            Location.X = intX0 + 425
                            C1PdfDocument1.DrawString(drJob(0).Item("tblPaystubBenefit_DistributionCode").ToString & "", objFonts, Brushes.Black, Location, sf)
                            Location.Y = Location.Y + intFourthZero
                            C1PdfDocument1.DrawString(drJob(0).Item("tblPaystubBenefit_Client_Account").ToString & "", objFonts, Brushes.Black, Location, sf)

                            Location.Y = intY0 + intThirdZero + 35
                            C1PdfDocument1.DrawString(drJob(0).Item("tblPaystubBenefit_DistributionCode").ToString & "", objFonts, Brushes.Black, Location, sf)
                            Location.Y = Location.Y + intFourthZero
                            C1PdfDocument1.DrawString(drJob(0).Item("tblPaystubBenefit_Client_Account").ToString & "", objFonts, Brushes.Black, Location, sf)
                            '===========================================================================================================

                            Location.X = intX0 + 80
                            ' The name line and grid column 5 are drawn at +30 in the upper
                            ' section, then the same pair 261 points lower.
                            Location.Y = intY0 + intThirdZero + 30
                            If C1FlexGrid1(intFirstDimension, 6).ToString.Trim.Length > 0 Then
                                C1PdfDocument1.DrawString(C1FlexGrid1(intFirstDimension, 6).ToString, F9, Brushes.Black, Location, sf)
                            Else
                                C1PdfDocument1.DrawString(If(drEmployee.Length > 0, drEmployee(0).Item("tblClient_UpdateSubtitle").ToString, "") & "", F9, Brushes.Black, Location, sf)
                            End If

                            Location.X = intX0 + 335
                            C1PdfDocument1.DrawString(C1FlexGrid1(intFirstDimension, 5).ToString, F9, Brushes.Black, Location, sf)
                            Location.Y = Location.Y + intFourthZero

                            Location.X = intX0 + 80
                            If C1FlexGrid1(intFirstDimension, 6).ToString.Trim.Length > 0 Then
                                C1PdfDocument1.DrawString(C1FlexGrid1(intFirstDimension, 6).ToString, F9, Brushes.Black, Location, sf)
                            Else
                                C1PdfDocument1.DrawString(If(drEmployee.Length > 0, drEmployee(0).Item("tblClient_UpdateSubtitle").ToString, "") & "", F9, Brushes.Black, Location, sf)
                            End If

                            Location.X = intX0 + 335
                            C1PdfDocument1.DrawString(C1FlexGrid1(intFirstDimension, 5).ToString, F9, Brushes.Black, Location, sf)

                            Location.X = intX0 + 65
                            Location.Y = intY0 + intThirdZero + 45
                            ' The period start and end come from the first earnings row through
                            ' CDate. A DBNull in either column throws, which ends the run through
                            ' the Catch.
                            C1PdfDocument1.DrawString(CDate(drAccount(0).Item("tblPaystubBenefit_DateFrom")).ToShortDateString(), F9, Brushes.Black, Location, sf)
                            Location.X = intX0 + 145
                            C1PdfDocument1.DrawString(CDate(drAccount(0).Item("tblPaystubBenefit_DateTo")).ToShortDateString(), F9, Brushes.Black, Location, sf)
                            Location.X = intX0 + 335
                            ' Grid column 3 supplies the same date drawn at the top of the page.
                            ' Column 4 is printed only when its cell is not Nothing.
                            C1PdfDocument1.DrawString(CDate(C1FlexGrid1(intFirstDimension, 3)).ToShortDateString(), F9, Brushes.Black, Location, sf)
                            Location.X = intX0 + 475
                            If Not IsNothing(C1FlexGrid1(intFirstDimension, 4)) Then
                                C1PdfDocument1.DrawString(C1FlexGrid1(intFirstDimension, 4).ToString, F9, Brushes.Black, Location, sf)
                            End If

                            Location.X = intX0 + 65
                            Location.Y = Location.Y + intFourthZero
                            C1PdfDocument1.DrawString(CDate(drAccount(0).Item("tblPaystubBenefit_DateFrom")).ToShortDateString(), F9, Brushes.Black, Location, sf)
                            Location.X = intX0 + 145
                            C1PdfDocument1.DrawString(CDate(drAccount(0).Item("tblPaystubBenefit_DateTo")).ToShortDateString(), F9, Brushes.Black, Location, sf)
                            Location.X = intX0 + 335
                            C1PdfDocument1.DrawString(CDate(C1FlexGrid1(intFirstDimension, 3)).ToShortDateString(), F9, Brushes.Black, Location, sf)

                            Location.X = intX0 + 475
                            If Not IsNothing(C1FlexGrid1(intFirstDimension, 4)) Then
                                C1PdfDocument1.DrawString(C1FlexGrid1(intFirstDimension, 4).ToString, F9, Brushes.Black, Location, sf)
                            End If
                            ' Pay lines start at +70 below intThirdZero. The deduction list later
                            ' resets Y to the same line, so the two lists run side by side.
                            Location.Y = intY0 + intThirdZero + 70

                            '=========================================================================================================
                            'Pay Information Grid

                            'Flag if PieceWork pay exists.
                            Dim blnPieceWorkPayExists As Boolean = False
                            ' True means the overflow note has not been printed yet. It turns
                            ' False after the note, so the note appears at most once per check.
                            Dim blnTitleAlreadyPrinted As Boolean = True

                            Dim intPayEarnsRowsPerPage As Integer = 0

                            ' Row budget per check: 8 when the vacation-and-sick block is printed,
                            ' otherwise 10. Rows step 15 points from +70, so eight rows end at
                            ' +175, before that block's first line at +190, while ten rows reach
                            ' +205.
                            intPayEarnsRowsPerPage = IIf(Utility.g_blnDefaultPrintVacationAndSickTimeOnChecks_Setup, 8, 10)

                            'Call the checks detail information (Hours).
                            Dim _PayInformationCollection As New List(Of CheckPayInformationStruct)

                            ' NewGetPayInformation fills the collection for this check key, date
                            ' and client. When it returns False, no pay lines print and the three
                            ' pay totals stay 0.
                            If NewGetPayInformation(_PayInformationCollection, tblPaystubEarnsTotalArrear_CheckNumber, tblPaystub_Container_Classification, E, C1FlexGrid1(intFirstDimension, 1).ToString, datCheckDate, strClientID, blnPrintPieceworkCheck) Then
                                blnPieceWorkPayExists = IIf(_PayInformationCollection.Count > intPayEarnsRowsPerPage, True, False)

                                For Each objCheckPayInformationStruct As CheckPayInformationStruct In _PayInformationCollection

                                    intPayEarnsRowsPerPage = intPayEarnsRowsPerPage - 1

                                    If intPayEarnsRowsPerPage < 1 And blnPieceWorkPayExists Then
                                        If blnTitleAlreadyPrinted Then
                                            Location.X = intX0 + intX1
                                            ' The note's first sentence is drawn at the next free
                                            ' row of the upper section, and its second sentence at
                                            ' the same place 261 points lower.
                                            C1PdfDocument1.DrawString("NOTE:Additional pay information will be displayed if possible.", objFonts, Brushes.Black, Location, sf)
                                            Location.Y = Location.Y + intFourthZero
                                            C1PdfDocument1.DrawString("Contact your Employment Resources Manager for additional details.", objFonts, Brushes.Black, Location, sf)

                                            blnTitleAlreadyPrinted = False
                                        End If
                                    Else
                                        Location.X = intX0 + intX1

                                        ' Descriptions longer than 16 characters are cut to the
                                        ' first 16. For example, "Regular Overtime Pay" prints as
                                        ' "Regular Overtime".
                                        If objCheckPayInformationStruct._p1.Length < 17 Then
                                            C1PdfDocument1.DrawString(objCheckPayInformationStruct._p1, objFonts, Brushes.Black, Location, sf)
                                        Else
                                            C1PdfDocument1.DrawString(objCheckPayInformationStruct._p1.Substring(0, 16), objFonts, Brushes.Black, Location, sf)
                                        End If

                                        ' Zero values in _p2, _p3 and _p4 leave their columns
                                        ' blank, but _p5 is always drawn. The "###.00" format
                                        ' drops a leading zero, so 0.5 prints as ".50" and 0 as
                                        ' ".00".
                                        If Not objCheckPayInformationStruct._p2 = 0 Then
                                            Location.X = intX0 + intX2
                                            ' With piecework printing on and a nonzero _p6, the
                                            ' column shows both values side by side, for example
                                            ' "12.00 *** 3.50".
                                            If blnPrintPieceworkCheck And Not objCheckPayInformationStruct._p6 = 0 Then
                                                C1PdfDocument1.DrawString(Format(objCheckPayInformationStruct._p2, "###.00") & " *** " & Format(objCheckPayInformationStruct._p6, "###.00"), objFonts, Brushes.Black, Location, sf)
                                            Else
                                                C1PdfDocument1.DrawString(Format(objCheckPayInformationStruct._p2, "###.00"), objFonts, Brushes.Black, Location, sf)
                                            End If
                                        End If

                                        If Not objCheckPayInformationStruct._p3 = 0 Then
                                            Location.X = intX0 + intX3
                                            ' _p3 is drawn through implicit conversion rather than
                                            ' the "###.00" format used for the other amounts.
                                            C1PdfDocument1.DrawString(objCheckPayInformationStruct._p3, objFonts, Brushes.Black, Location, sf)
                                        End If

                                        If Not objCheckPayInformationStruct._p4 = 0 Then
                                            Location.X = intX0 + intX4
                                            C1PdfDocument1.DrawString(Format(objCheckPayInformationStruct._p4, "###.00"), objFonts, Brushes.Black, Location, sf)
                                        End If

                                        Location.X = intX0 + intX5
                                        C1PdfDocument1.DrawString(Format(objCheckPayInformationStruct._p5, "###.00"), objFonts, Brushes.Black, Location, sf)

                                        ' intRowY remembers the upper line. After the copy is
                                        ' drawn 261 points lower, the cursor returns to it and
                                        ' steps down 15 points to the next row.
                                        intRowY = CInt(Location.Y)

                                        Location.Y = Location.Y + intFourthZero
                                        Location.X = intX0 + intX1

                                        If objCheckPayInformationStruct._p1.Length < 17 Then
                                            C1PdfDocument1.DrawString(objCheckPayInformationStruct._p1, objFonts, Brushes.Black, Location, sf)
                                        Else
                                            C1PdfDocument1.DrawString(objCheckPayInformationStruct._p1.Substring(0, 16), objFonts, Brushes.Black, Location, sf)
                                        End If

                                        If Not objCheckPayInformationStruct._p2 = 0 Then
                                            Location.X = intX0 + intX2
                                            If blnPrintPieceworkCheck And Not objCheckPayInformationStruct._p6 = 0 Then
                                                C1PdfDocument1.DrawString(Format(objCheckPayInformationStruct._p2, "###.00") & " *** " & Format(objCheckPayInformationStruct._p6, "###.00"), objFonts, Brushes.Black, Location, sf)
                                            Else
                                                C1PdfDocument1.DrawString(Format(objCheckPayInformationStruct._p2, "###.00"), objFonts, Brushes.Black, Location, sf)
                                            End If
                                        End If

                                        If Not objCheckPayInformationStruct._p3 = 0 Then
                                            Location.X = intX0 + intX3
                                            C1PdfDocument1.DrawString(objCheckPayInformationStruct._p3, objFonts, Brushes.Black, Location, sf)
                                        End If

                                        If Not objCheckPayInformationStruct._p4 = 0 Then
                                            Location.X = intX0 + intX4
                                            C1PdfDocument1.DrawString(Format(objCheckPayInformationStruct._p4, "###.00"), objFonts, Brushes.Black, Location, sf)
                                        End If

                                        Location.X = intX0 + intX5
                                        C1PdfDocument1.DrawString(Format(objCheckPayInformationStruct._p5, "###.00"), objFonts, Brushes.Black, Location, sf)

                                        Location.Y = intRowY
                                        Location.Y = Location.Y + 15
                                    End If

                                    ' Totals include every line, even lines not drawn after the
                                    ' overflow note, so the totals row still covers the whole
                                    ' check.
                                    dblTotal1F = dblTotal1F + objCheckPayInformationStruct._p3
                                    dblTotal2G = dblTotal2G + objCheckPayInformationStruct._p4
                                    dblTotal3H = dblTotal3H + objCheckPayInformationStruct._p5

                                Next
                            End If


                            ' Back to the first detail row. Deductions use columns intX6 to intX8
                            ' beside the pay lines, and no row budget or overflow note applies to
                            ' them.
                            Location.Y = intY0 + intThirdZero + 70
                            'Call routine to get the deductions to be printed.
                            Dim _PayDeductionsCollection As New List(Of CheckDedInformationStruct)

                            ' Deductions come from the benefit and hours tables for this check. If
                            ' the call returns False, both deduction totals stay 0.
                            If NewGetDeductionInformation(_PayDeductionsCollection, tblPaystubBenefit_CheckNumber, tblPayStubHours_CheckNumber, E, C1FlexGrid1(intFirstDimension, 1).ToString, datCheckDate, strClientID) Then
                                For Each objCheckDedInformationStruct As CheckDedInformationStruct In _PayDeductionsCollection

                                    'Print Deductions.
                                    Location.X = intX0 + intX6

                                    If objCheckDedInformationStruct._p1.Length < 17 Then
                                        C1PdfDocument1.DrawString(objCheckDedInformationStruct._p1, objFonts, Brushes.Black, Location, sf)
                                    Else
                                        C1PdfDocument1.DrawString(objCheckDedInformationStruct._p1.Substring(0, 16), objFonts, Brushes.Black, Location, sf)
                                    End If

                                    'Print the amount here.
                                    If Not objCheckDedInformationStruct._p2 = 0 Then
                                        Location.X = intX0 + intX7
                                        C1PdfDocument1.DrawString(Format(objCheckDedInformationStruct._p2, "###.00"), objFonts, Brushes.Black, Location, sf)
                                    End If

                                    'Print the arrear here.
                                    Location.X = intX0 + intX8
                                    ' The third field is always drawn, so a zero value still
                                    ' prints as ".00".
                                    C1PdfDocument1.DrawString(Format(objCheckDedInformationStruct._p3, "###.00"), objFonts, Brushes.Black, Location, sf)

                                    intRowY = CInt(Location.Y)

                                    Location.Y = Location.Y + intFourthZero
                                    Location.X = intX0 + intX6

                                    If objCheckDedInformationStruct._p1.Length < 17 Then
                                        C1PdfDocument1.DrawString(objCheckDedInformationStruct._p1, objFonts, Brushes.Black, Location, sf)
                                    Else
                                        C1PdfDocument1.DrawString(objCheckDedInformationStruct._p1.Substring(0, 16), objFonts, Brushes.Black, Location, sf)
                                    End If

                                    If Not objCheckDedInformationStruct._p2 = 0 Then
                                        Location.X = intX0 + intX7
                                        C1PdfDocument1.DrawString(Format(objCheckDedInformationStruct._p2, "###.00"), objFonts, Brushes.Black, Location, sf)
                                    End If

                                    Location.X = intX0 + intX8
                                    C1PdfDocument1.DrawString(Format(objCheckDedInformationStruct._p3, "###.00"), objFonts, Brushes.Black, Location, sf)

                                    Location.Y = intRowY
                                    Location.Y = Location.Y + 15

                                    'Total the deductions.
                                    dblTotal1D = dblTotal1D + objCheckDedInformationStruct._p2
                                    ' dblTotal3P is later subtracted from dblTotal3H for the last
                                    ' figure in each section.
                                    dblTotal3P = dblTotal3P + objCheckDedInformationStruct._p3

                                Next
                            End If

                            '=========================================================================================================

                            '=========================================================================================================
                            'Print of Vacation and Sick Time.
                            Dim decVacationEarnedHoursInMinutes As Integer = 0
                            ' Despite the names, these hold minutes as whole numbers. They are
                            ' filled by the calculation call when the setup flag is on and stay 0
                            ' otherwise, and only the two totals are drawn.
                            Dim decVacationUsedHoursInMinutes As Integer = 0
                            Dim decSickEarnedHoursInMinutes As Integer = 0
                            Dim decSickUsedHoursInMinutes As Integer = 0
                            Dim decPTOEarnedHoursInMinutes As Integer = 0
                            Dim decPTOUsedHoursInMinutes As Integer = 0
                            Dim decTotalEarnedVacationSickTimeInMinutes As Integer = 0
                            Dim decTotalUsedVacationSickTimeInMinutes As Integer = 0

                            ' The same global flag also chose the 8-row pay budget above, so the
                            ' layout and the row limit change together.
                            If Utility.g_blnDefaultPrintVacationAndSickTimeOnChecks_Setup Then
                                'Print the total hours (Vacation, Sick, and PTO smushed together).
                                PayStub_VacationAndSickTimeCalculation(tblPaystubDeductions_CheckNumber, tblPaystubDeductionsTotalArrear_CheckNumber, tblPaystubSupplyPay_CheckNumber, C, Accrual, eop, C1FlexGrid1(intFirstDimension, 1).ToString, datCheckDate, strClientID, decTotalEarnedVacationSickTimeInMinutes, decTotalUsedVacationSickTimeInMinutes, decSickEarnedHoursInMinutes, decSickUsedHoursInMinutes, decPTOEarnedHoursInMinutes, decPTOUsedHoursInMinutes)

                                ' Labels are drawn at +190 and +200 below intThirdZero, with the
                                ' earned and used minute totals at intX2, converted by
                                ' ConvertMinutesToHours.
                                Location.Y = intY0 + intThirdZero + 190
                                Location.X = intX0 + intX1
                                If blnPrintPTO Then
                                    C1PdfDocument1.DrawString("PTO:  Earned/Used Hours", objFonts, Brushes.Black, Location, sf)
                                Else
                                    C1PdfDocument1.DrawString("Earned/Used Hours", objFonts, Brushes.Black, Location, sf)
                                End If

                                Location.X = intX0 + intX2
                                'print as hh.mm
                                C1PdfDocument1.DrawString(ConvertMinutesToHours(decTotalEarnedVacationSickTimeInMinutes, False), objFonts, Brushes.Black, Location, sf)

                                Location.Y = intY0 + intThirdZero + 200
                                Location.X = intX0 + intX1
                                C1PdfDocument1.DrawString("Vacation & Sick:  Earned/Used Hours", objFonts, Brushes.Black, Location, sf)

                                Location.X = intX0 + intX2
                                'print as hh.mm
                                C1PdfDocument1.DrawString(ConvertMinutesToHours(decTotalUsedVacationSickTimeInMinutes, False), objFonts, Brushes.Black, Location, sf)

                                Location.Y = intY0 + intThirdZero + 210
                                ' dblTotal1F is drawn without formatting, and only when it is
                                ' nonzero, on the +210 totals line.
                                If dblTotal1F <> 0 Then
                                    Location.X = intX0 + intX3
                                    C1PdfDocument1.DrawString(dblTotal1F, objFonts, Brushes.Black, Location, sf)
                                End If
                            End If
                            '=========================================================================================================

                            Location.Y = intY0 + intThirdZero + 210
                            ' The upper totals row sits at +210. Each total appears in the column
                            ' of the values it sums, with dblTotal1F already placed at intX3
                            ' above.
                            Location.X = intX0 + intX4
                            C1PdfDocument1.DrawString(Format(dblTotal2G, "###.00"), objFonts, Brushes.Black, Location, sf)
                            Location.X = intX0 + intX5
                            C1PdfDocument1.DrawString(Format(dblTotal3H, "###.00"), objFonts, Brushes.Black, Location, sf)
                            Location.X = intX0 + intX7
                            C1PdfDocument1.DrawString(Format(dblTotal1D, "###.00"), objFonts, Brushes.Black, Location, sf)
                            Location.X = intX0 + intX8
                            C1PdfDocument1.DrawString(Format(dblTotal3P, "###.00"), objFonts, Brushes.Black, Location, sf)
                            ' Moves to the lower section's totals line at +471.
                            Location.Y = Location.Y + intFourthZero
                            If Utility.g_blnDefaultPrintVacationAndSickTimeOnChecks_Setup Then
                                ' Subtracting 20 puts the first label at +451, which is +190 plus
                                ' 261. The 10-point steps then give +461 and +471, matching the
                                ' upper section's +190, +200 and +210. The lower labels use
                                ' different wording but show the same two totals.
                                Location.Y = Location.Y - 20   'Fix spacing between lines.
                                Location.X = intX0 + intX1
                                If blnPrintPTO Then
                                    C1PdfDocument1.DrawString("PTO:  Earnings/Accrual Balance", objFonts, Brushes.Black, Location, sf)
                                Else
                                    C1PdfDocument1.DrawString("Earnings/Accrual Balance", objFonts, Brushes.Black, Location, sf)
                                End If

                                Location.X = intX0 + intX2
                                C1PdfDocument1.DrawString(ConvertMinutesToHours(decTotalEarnedVacationSickTimeInMinutes, False), objFonts, Brushes.Black, Location, sf)

                                Location.Y = Location.Y + 10
                                Location.X = intX0 + intX1
                                C1PdfDocument1.DrawString("Vacation & Sick:  Earnings/Accrual Balance", objFonts, Brushes.Black, Location, sf)

                                Location.X = intX0 + intX2
                                C1PdfDocument1.DrawString(ConvertMinutesToHours(decTotalUsedVacationSickTimeInMinutes, False), objFonts, Brushes.Black, Location, sf)

                                Location.Y = Location.Y + 10
                                If dblTotal1F <> 0 Then
                                    Location.X = intX0 + intX3
                                    C1PdfDocument1.DrawString(dblTotal1F, objFonts, Brushes.Black, Location, sf)
                                End If
                            End If

                            ' The lower totals row is drawn at +471 whether or not the vacation
                            ' lines above it were printed.
                            Location.X = intX0 + intX4
                            C1PdfDocument1.DrawString(Format(dblTotal2G, "###.00"), objFonts, Brushes.Black, Location, sf)
                            Location.X = intX0 + intX5
                            C1PdfDocument1.DrawString(Format(dblTotal3H, "###.00"), objFonts, Brushes.Black, Location, sf)
                            Location.X = intX0 + intX7
                            C1PdfDocument1.DrawString(Format(dblTotal1D, "###.00"), objFonts, Brushes.Black, Location, sf)
                            Location.X = intX0 + intX8
                            C1PdfDocument1.DrawString(Format(dblTotal3P, "###.00"), objFonts, Brushes.Black, Location, sf)

                            '============================================================================================================

                            'Check amounts area.
                            Location.Y = intY0 + intThirdZero + 220
                            ' The final block is drawn at +220 and again at +481: the SSN tail,
                            ' the zero-check marker, the grid amount and the computed figure.
                            Location.X = intX0 + 75

                            ' A new instance is created for each check. Its StringDecrypt receives
                            ' the stored SSN text and g_MSGText.
                            Dim s16New As New WELSANOR.MainSecurityManager()

                            ' When blnSuppressSSN is True nothing is printed for the SSN.
                            ' Otherwise the last four characters of the decrypted text follow a
                            ' fixed mask, and Right returns the whole string if it is shorter than
                            ' four.
                            If blnSuppressSSN Then
                            Else
                                If Not drEmployee.Length = 0 Then
                                    strSS = s16New.StringDecrypt(drEmployee(0).Item("tblEmployee_SSN") & "", g_MSGText)
                                    C1PdfDocument1.DrawString("SS NO: *-**-" & Right(strSS, 4), objFonts, Brushes.Black, Location, sf)
                                End If
                            End If

                            ' Same test as on the check face: the marker prints only for a
                            ' non-null, True flag.
                            If Not IsDBNull(drAccount(0).Item("tblPaystubBenefit_CheckNumber_Zero")) Then
                                If CBool(drAccount(0).Item("tblPaystubBenefit_CheckNumber_Zero")) Then
                                    Location.X = intX0 + 175
                                    C1PdfDocument1.DrawString("ZERO CHECK", objFonts, Brushes.Black, Location, sf)
                                End If
                            End If

                            Location.X = intX0 + intX7
                            C1PdfDocument1.DrawString(Format(C1FlexGrid1(intFirstDimension, 7), "###.00"), objFonts, Brushes.Black, Location, sf)
                            Location.X = intX0 + intX8

                            ' The last figure is computed rather than read. For example,
                            ' dblTotal3H of 1200.00 and dblTotal3P of 300.00 print as "900.00".
                            C1PdfDocument1.DrawString(Format(dblTotal3H - dblTotal3P, "###.00"), objFonts, Brushes.Black, Location, sf)

                            Location.Y = Location.Y + intFourthZero
                            Location.X = intX0 + 75

                            If blnSuppressSSN Then
                            Else
                                If Not drEmployee.Length = 0 Then
                                    strMessage = s16New.StringDecrypt(drEmployee(0).Item("tblEmployee_SSN") & "", g_MSGText)
                                    C1PdfDocument1.DrawString("SS NO: *-**-" & Right(strMessage, 4), objFonts, Brushes.Black, Location, sf)
                                End If
                            End If

                            If Not IsDBNull(drAccount(0).Item("tblPaystubBenefit_CheckNumber_Zero")) Then
                                If CBool(drAccount(0).Item("tblPaystubBenefit_CheckNumber_Zero")) Then
                                    Location.X = intX0 + 175
                                    C1PdfDocument1.DrawString("ZERO CHECK", objFonts, Brushes.Black, Location, sf)
                                End If
                            End If

                            Location.X = intX0 + intX7
                            C1PdfDocument1.DrawString(Format(C1FlexGrid1(intFirstDimension, 7), "###.00"), objFonts, Brushes.Black, Location, sf)
                            Location.X = intX0 + intX8

                            C1PdfDocument1.DrawString(Format(dblTotal3H - dblTotal3P, "###.00"), objFonts, Brushes.Black, Location, sf)

                            ' Set only after a full check is drawn, so skipped rows never cause a
                            ' new page.
                            blnIsCheckPerCheckStart = True

                        End If
                    End If
                End If
            Next

            'Save and view the open the file.
            C1PdfDocument1.Save(strFileTest)
            ' The file is saved only when the loop finishes without error. It is then handed to
            ' StartAndWaitProcess before the Finally block removes it.
            StartAndWaitProcess(strFileTest)

        Catch ex As Exception
            ' A failure in any query, lookup, cast or draw ends up here. The PDF is not saved, and
            ' the user sees only the exception message.
            MsgBox("Select Print. Employee Document Error - " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs on success and failure alike. It removes this run's PDF, or a file left at the
            ' same path by an earlier run.
            If File.Exists(strFileTest) Then
                My.Computer.FileSystem.DeleteFile(strFileTest)
            End If
        End Try

    End Sub

#End Region

End Module
