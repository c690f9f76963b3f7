' Fills a two-page quarterly tax return for the selected state, year and quarter, and prints it to
' a PDF drawn over stored form images. Load fills the rate first, then RetrieveInfomation works
' out the quarter's dates, company fields, monthly employee counts, wage totals and tax into text
' boxes, and fills C1FlexGrid1 with detail rows. OCRLine and CheckDigitCalculation build the scan
' line held in TextBox32. PrintReport recomputes nothing; it draws whatever the controls hold when
' Print is clicked. It saves a temporary PDF under the company's data folder, passes it to
' StartAndWaitProcess and deletes it afterward.
Partial Class FL_RT6_RT6A_27
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub FL_RT6_RT6A_27_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' PrintReport stamps this text in bold at the top of every page, so a user edit to it
        ' carries into the printout.
        TextBox31.Text = "7"
        ' This must run before RetrieveInfomation, which multiplies taxable wages by the rate this
        ' call places in TextBox4; reversed, the tax would be computed from an empty rate.
        RetrieveStateTaxesInformation()
        RetrieveInfomation()
    End Sub
    ''' <summary>
    ''' Reads the globals g_strState, g_Year and g_Quarter and writes its results into the form's
    ''' text boxes and grid; it returns nothing, and PrintReport later reads those controls.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim strTempState As String
        Dim TempHashTable As Hashtable
        Dim strTempYear As String
        Dim strTempQuarter As String
        Dim dteTempDate As Date
        Dim dteTempDate1 As Date
        Dim dteTempDate2 As Date
        Dim dteTempFromDate As Date
        Dim dteTempToDate As Date
        Dim dteTempDueDate As Date
        Dim curSUIBasePercent As Decimal

        strTempState = g_strState
        TempHashTable = New Hashtable
        strTempYear = g_Year
        strTempQuarter = g_Quarter

        ' The first month of the quarter is 3*Q-2, so quarter 1 starts in month 1 and quarter 4 in
        ' month 10. A quarter value outside 1 to 4 gives a month outside 1 to 12, and the Date
        ' constructor throws during Load.
        dteTempDate = New Date(Val(strTempYear), (3 * Val(strTempQuarter)) - 2, 1)
        ' Last day of the quarter: for quarter 2 of a year, the third month is June, June 1 plus
        ' one month minus one day is June 30.
        dteTempToDate = New Date(dteTempDate.Year, dteTempDate.Month + 2, 1).AddMonths(1).AddDays(-1)
        ' First day after the quarter: quarter 2 gives July 1, and quarter 4 rolls into January 1
        ' of the next year through AddMonths.
        dteTempFromDate = New Date(Val(strTempYear), (3 * Val(strTempQuarter)) - 2, 1).AddMonths(3)
        ' Last day of the month after the quarter: for quarter 2, June 1 plus two months minus one
        ' day is July 31.
        dteTempDueDate = New Date(dteTempDate.Year, dteTempDate.Month + 2, 1).AddMonths(2).AddDays(-1)
        TextBox1.Text = dteTempToDate.ToShortDateString
        TextBox2.Text = dteTempFromDate.ToShortDateString
        TextBox3.Text = dteTempDueDate.ToShortDateString

        ' The helper fills the Hashtable with integer keys; only keys 0, 1, 3, 5, 6 and 7 are read
        ' here. A missing key yields Nothing, which shows as empty text.
        RetrieveCompanyInfomation(TempHashTable)
        TextBox6.Text = TempHashTable.Item(0)
        TextBox7.Text = TempHashTable.Item(1)
        TextBox9.Text = TempHashTable.Item(3)
        ' Keys 5, 6 and 7 are joined with a comma and a period into one line. PrintReport prints
        ' that line in full on the return and cut to 20 characters on the slip.
        TextBox10.Text = TempHashTable.Item(5) & "," & _
                        TempHashTable.Item(6) & "." & _
                        TempHashTable.Item(7)


        ' TextBox25 and TextBox27 mirror the name and FEIN boxes; PrintReport never reads these
        ' mirrors.
        TextBox25.Text = TextBox7.Text
        TextBox27.Text = TextBox6.Text

        ' The account number feeds the scan line, the printed account fields and, with dashes
        ' removed, the numeric account boxes on both pages. TextBox26 is a mirror that is not
        ' printed.
        TextBox5.Text = GetStateID(strTempState, PR_StateIDType._SUIID)
        TextBox26.Text = TextBox5.Text
        ' TextBox1 must already hold the quarter-end date, because OCRLine converts that text back
        ' with CDate.
        TextBox32.Text = OCRLine(TextBox5.Text, TextBox1.Text)

        ' The three calls count employees for each month of the quarter in turn. For quarter 2 the
        ' ranges are April 1 to April 30, May 1 to May 31, and June 1 to the quarter end.
        dteTempDate2 = dteTempDate
        dteTempDate1 = New Date(dteTempDate.Year, dteTempDate.Month + 1, 1).AddDays(-1)
        TextBox20.Text = GetNumberOfEmployeesSubjecttoSUIForState(dteTempDate2, dteTempDate1, strTempState, 0)
        dteTempDate1 = New Date(dteTempDate.Year, dteTempDate.Month + 2, 1).AddDays(-1)
        dteTempDate2 = New Date(dteTempDate.Year, dteTempDate.Month + 1, 1)
        TextBox21.Text = GetNumberOfEmployeesSubjecttoSUIForState(dteTempDate2, dteTempDate1, strTempState, 0)
        dteTempDate2 = New Date(dteTempDate.Year, dteTempDate.Month + 2, 1)
        dteTempDate1 = dteTempToDate
        TextBox22.Text = GetNumberOfEmployeesSubjecttoSUIForState(dteTempDate2, dteTempDate1, strTempState, 0)

        ' Setup value 2 for the year and state is only passed on as the fourth argument of the
        ' taxable-wage lookup below.
        curSUIBasePercent = GetStateSetupInfo(g_Year, strTempState, 2)
        Dim curtemp As Decimal = 0

        ' curtemp starts at 0 and is handed to the call with the grid. TextBox11 shows whatever
        ' curtemp holds after the call.
        RetrieveRT6A_Infomation(C1FlexGrid1, curtemp, dteTempDate, dteTempToDate)
        TextBox11.Text = FormatNumber(curtemp, 2)
        ' Taxable wages for the whole quarter are stored as formatted text; the next two lines
        ' read that text back rather than keeping the number.
        TextBox13.Text = FormatNumber(GetStateTaxableWagesForSUI(dteTempDate, dteTempToDate, strTempState, curSUIBasePercent, Nothing), 2)
        ' Excess wages are total minus taxable. For example, 50,000.00 total and 7,000.00 taxable
        ' give 43,000.00.
        TextBox12.Text = FormatNumber(curtemp - ConvertCurrentToDouble(TextBox13.Text), 2)
        ' Tax is taxable wages times the decimal rate in TextBox4. For example, 7,000.00 times
        ' 0.0270 gives 189.00.
        TextBox14.Text = FormatNumber(ConvertCurrentToDouble(TextBox13.Text) * ConvertCurrentToDouble(TextBox4.Text), 2)
        ' These three lines always start at zero; PrintReport still prints whatever they hold, so
        ' a user edit shows up on the slip.
        TextBox15.Text = "0.00"
        TextBox16.Text = "0.00"
        TextBox17.Text = "0.00"
        ' Both totals copy the computed tax and do not add in the three zeroed lines above, so an
        ' edit to those lines does not change them.
        TextBox18.Text = TextBox14.Text
        TextBox19.Text = TextBox14.Text
    End Sub
    ''' <summary>
    ''' Turns the state's percentage rate into a four-place decimal rate in TextBox4. For example,
    ''' 2.7 is rounded to 2.70, then divided by 100 and shown as 0.0270.
    ''' </summary>
    Private Sub RetrieveStateTaxesInformation()
        Dim curPercent As Decimal
        curPercent = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 1), 2)
        TextBox4.Text = FormatNumber(curPercent / 100, 4)
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub
    ''' <summary>
    ''' Returns only the spaced MICR-style text. strTempOCR is scratch input for the two check
    ''' digits and is never returned. The result has, in order: a year-dependent prefix, fixed
    ''' codes, the date as yyMMdd, a check digit, the account part, another fixed code and a final
    ''' check digit.
    ''' </summary>
    Private Function OCRLine(ByVal strAccountID As String, ByVal strDate As String) As String
        ' --> OCR\MICR line generation
        Dim strTempOCR As String
        Dim strTempMICR As String

        strTempOCR = String.Empty
        strTempMICR = String.Empty
        ' Only the two listed years set a prefix; any other g_Year leaves it empty, so the
        ' returned text then begins with a space.
        Select Case g_Year
            Case 2026
                strTempMICR = "TCB"
            Case 2027
                strTempMICR = "SEMI"
        End Select
        ' The same prefix also starts the first check-digit input, so the year changes the first
        ' check digit as well as the printed text.
        strTempOCR = strTempMICR

        strTempMICR = strTempMICR & Space(1) & "712"

        strTempOCR = strTempOCR & "896"

        ' The printed part uses a six-digit date, while the check-digit input uses the full
        ' eight-digit form of the same date.
        strTempMICR = strTempMICR & Space(1) & CDate(strDate).ToString("yyMMdd")
        strTempOCR = strTempOCR & CDate(strDate).ToString("yyyyMMdd")

        strTempMICR = strTempMICR & Space(1) & "S445"

        strTempOCR = strTempOCR & "16014"
        ' The first check digit covers the prefix, the fixed codes and the date built so far, but
        ' not the account number.
        strTempMICR = strTempMICR & Space(1) & CheckDigitCalculation(strTempOCR)

        ' Without an account number the printed part gets a brace marker, and the second check
        ' digit is computed from "0" plus the trailing code.
        If strAccountID.Length = 0 Then
            strTempMICR = strTempMICR & Space(1) & "{"
            ' The check-digit input restarts here, so the second check digit covers only the
            ' account part and the trailing code.
            strTempOCR = "0"
        Else
            ' Dashes are dropped first; any other non-numeric text such as a letter makes
            ' Convert.ToDecimal throw, and this runs from Load. Format pads to nine digits, so
            ' "12345" becomes "000012345"; longer numbers keep all their digits.
            strAccountID = Format(Convert.ToDecimal(strAccountID.Replace("-", "")), "000000000")

            ' The printed account is prefixed with "A", while the check-digit input uses "7" in
            ' its place.
            strTempMICR = strTempMICR & Space(1) & "A" & strAccountID
            strTempOCR = "7" & strAccountID
        End If

        strTempMICR = strTempMICR & Space(1) & "0022"
        strTempOCR = strTempOCR & "00224"

        ' The second check digit is computed from, for example, "7000012345" plus the trailing
        ' code when the account is "12345".
        strTempMICR = strTempMICR & Space(1) & CheckDigitCalculation(strTempOCR)

        Return strTempMICR
    End Function
    ''' <summary>
    ''' Weighted modulus-10 check digit: characters at positions 1, 4, 7, … are weighted 7, at 2, 5,
    ''' 8, … weighted 1, and at 3, 6, 9, … weighted 3. The result is the amount needed to reach the
    ''' next multiple of ten.
    ''' </summary>
    Private Function CheckDigitCalculation(ByVal strTemp As String) As String
        'set all variables
        Dim CheckDigit As Decimal
        Dim strDigit As Decimal
        Dim Weight As Integer
        Dim StrTempLength As Integer

        'set length of OCR line
        StrTempLength = Len(strTemp)

        CheckDigit = 0
        ' The Select lists positions only up to 23, so characters beyond position 23 add nothing
        ' to the sum.
        For Weight = 1 To StrTempLength
            ' Val of a single letter or brace is 0, so non-digit characters count as zero.
            strDigit = Val(Mid(strTemp, Weight, 1))
            Select Case Weight
                Case 1, 4, 7, 10, 13, 16, 19, 22
                    CheckDigit = CheckDigit + (strDigit * 7)
                Case 2, 5, 8, 11, 14, 17, 20, 23
                    CheckDigit = CheckDigit + strDigit
                Case 3, 6, 9, 12, 15, 18, 21
                    CheckDigit = CheckDigit + (strDigit * 3)
            End Select
        Next Weight
        ' Worked example: "1234" sums 1*7+2*1+3*3+4*7 = 46, 46 Mod 10 = 6, so the digit is "4". A
        ' sum that is an exact multiple of ten gives "0". Trim strips the leading space that Str
        ' adds.
        Return IIf((CheckDigit Mod 10) = 0, "0", Trim(Str(10 - (CheckDigit Mod 10))))

    End Function
    ''' <summary>
    ''' Draws page one (the return and the payment slip) and then the detail pages into
    ''' C1PdfDocument1, using fixed page coordinates matched to the background images. Any exception
    ''' is shown in a message box, and the temporary file is removed in Finally.
    ''' </summary>
    Private Sub PrintReport()
        Dim FL_RT_6Image As Image
        Dim FL_RT_6AImage As Image
        Dim prnFont1 As Font = New Font("Arial", 11)
        Dim prnFont2 As Font = New Font("Arial", 8)
        Dim prnFont4 As Font = New Font("Arial", 12)
        Dim prnFont9 As Font = New Font("Arial", 11, FontStyle.Bold)
        Dim prnFont10 As Font = New Font("Arial", 11, FontStyle.Underline)
        Dim prnFont11 As Font = New Font("Arial", 12)
        Dim strTempFileName As String
        ' The X values are the column positions shared by the slip rows and the detail rows;
        ' intX4thBlock is used only for the fourth grid column.
        Dim intX1stBlock As Integer = 37
        Dim intX2ndBlock As Integer = 167
        Dim intX3rdBlock As Integer = 297
        Dim intX4thBlock As Integer = 397
        Dim intX5thBlock As Integer = 427
        ' intY1stBlock is the first slip row; the later slip rows sit 12, 24, 36 and so on below
        ' it. intY2ndBlock is the account-number row on each detail page.
        Dim intY1stBlock As Integer = 615
        Dim intY2ndBlock As Integer = 110
        Dim intPageNo As Integer
        Dim intTotalPageNo As Integer
        Dim intRowCount As Integer

        C1PictureBox1.Focus()
        TabControl1.SelectedIndex = 0
        ' Clearing first makes a repeated Print start a fresh document rather than appending pages
        ' to the previous one.
        C1PdfDocument1.Clear()


        ' The file name is fixed, so each print overwrites the previous file for the same company
        ' before Finally deletes it.
        Dim strMyAppDataPath As String = g_strDatabasePath & g_strMyCompanyID & "\"
        strTempFileName = strMyAppDataPath & "FL_RT6_RT6A.pdf"


        ' Both offsets stay 0, so every position below is an absolute page coordinate; changing
        ' them would shift the whole layout together.
        Dim intOffset1 As Integer = 0
        Dim intOffset2 As Integer = 0


        Dim recF As RectangleF = C1PdfDocument1.PageRectangle

        Dim fmt As New StringFormat
        Try
            FL_RT_6Image = My.Resources.FL_RT_6
            Dim C1PictureBox1Position As Point = Me.C1PictureBox1.Bounds.Location
            ' The panel is scrolled back to the top only when the picture box has been scrolled
            ' above the visible area, that is, when its Y is negative.
            If C1PictureBox1Position.Y < 0 Then Panel1.AutoScrollPosition = New Point(0, 0)
            ' The form image is stretched to the full page rectangle, so all text coordinates
            ' below assume the image fills the page.
            C1PdfDocument1.DrawImage(FL_RT_6Image, C1PdfDocument1.PageRectangle)
            ' Center line alignment places each string vertically in the middle of its
            ' 25-unit-tall box, whose top is the Y set before each draw.
            fmt.LineAlignment = StringAlignment.Center
            fmt.Alignment = StringAlignment.Near

            Dim b1 As RectangleF = C1PdfDocument1.PageRectangle
            Dim r1 As RectangleF = b1
            r1.Height = 27
            r1.Width = 143
            r1.Y = intOffset2 + 35
            r1.X = intOffset1 + intX1stBlock
            ' The barcode control's current image is copied into a 143 by 27 box near the top
            ' left.
            C1PdfDocument1.DrawImage(C1BarCode1.Image, r1)
            ' The 1000-wide box is wide enough that left-aligned header text is not wrapped.
            recF = New RectangleF(intOffset1, intOffset2, 1000, 25)

            recF.Y = intOffset2 + 17
            recF.X = intOffset1 + 560
            C1PdfDocument1.DrawString(TextBox31.Text, prnFont9, Brushes.Black, recF, fmt)

            recF.Y = intOffset2 + 77
            recF.X = intOffset1 + intX1stBlock
            ' Double spaces are removed from this top copy of the scan line; the slip copy near
            ' the page bottom is drawn as stored.
            C1PdfDocument1.DrawString(TextBox32.Text.Replace("  ", ""), prnFont4, Brushes.Black, recF, fmt)


            ' The header row shares Y 110; only X changes for the three dates, the rate, the
            ' account and the FEIN.
            recF.Y = intOffset2 + 110
            recF.X = intOffset1 + 45      'from date
            C1PdfDocument1.DrawString(TextBox1.Text, prnFont1, Brushes.Black, recF, fmt)

            recF.X = intOffset1 + 134    'to date
            C1PdfDocument1.DrawString(TextBox2.Text, prnFont1, Brushes.Black, recF, fmt)

            recF.X = intOffset1 + 212   'due date
            C1PdfDocument1.DrawString(TextBox3.Text, prnFont1, Brushes.Black, recF, fmt)

            recF.X = intOffset1 + 325    'rate
            C1PdfDocument1.DrawString(TextBox4.Text, prnFont1, Brushes.Black, recF, fmt)

            recF.X = intOffset1 + 400    'account no.
            C1PdfDocument1.DrawString(TextBox5.Text, prnFont1, Brushes.Black, recF, fmt)

            recF.X = intOffset1 + 490  'FEIN no.
            C1PdfDocument1.DrawString(TextBox6.Text, prnFont1, Brushes.Black, recF, fmt)

            recF.Y = intOffset2 + 125    'name
            recF.X = intOffset1 + 138
            C1PdfDocument1.DrawString(TextBox7.Text, prnFont1, Brushes.Black, recF, fmt)

            recF.Y = intOffset2 + 142   'address
            C1PdfDocument1.DrawString(TextBox9.Text, prnFont1, Brushes.Black, recF, fmt)

            recF.Y = intOffset2 + 158    'city
            C1PdfDocument1.DrawString(TextBox10.Text, prnFont1, Brushes.Black, recF, fmt)

            ' The three monthly employee counts stack 12 units apart in one column.
            recF.Y = intOffset2 + 174
            recF.X = intOffset1 + 510
            C1PdfDocument1.DrawString(TextBox20.Text, prnFont1, Brushes.Black, recF, fmt)
            recF.Y = intOffset2 + 186
            C1PdfDocument1.DrawString(TextBox21.Text, prnFont1, Brushes.Black, recF, fmt)
            recF.Y = intOffset2 + 198
            C1PdfDocument1.DrawString(TextBox22.Text, prnFont1, Brushes.Black, recF, fmt)

            ' A 120-wide box with Far alignment right-aligns the amounts, so each one ends at X
            ' 585 whatever its length.
            recF = New RectangleF(intOffset1, intOffset2, 120, 25)
            fmt.Alignment = StringAlignment.Far
            recF.Y = intOffset2 + 215
            recF.X = intOffset1 + 465
            C1PdfDocument1.DrawString(TextBox11.Text, prnFont2, Brushes.Black, recF, fmt)
            recF.Y = intOffset2 + 225
            C1PdfDocument1.DrawString(TextBox12.Text, prnFont2, Brushes.Black, recF, fmt)
            recF.Y = intOffset2 + 235
            C1PdfDocument1.DrawString(TextBox13.Text, prnFont2, Brushes.Black, recF, fmt)
            recF.Y = intOffset2 + 245
            C1PdfDocument1.DrawString(TextBox14.Text, prnFont2, Brushes.Black, recF, fmt)
            recF.Y = intOffset2 + 255
            C1PdfDocument1.DrawString(TextBox15.Text, prnFont2, Brushes.Black, recF, fmt)
            recF.Y = intOffset2 + 265
            C1PdfDocument1.DrawString(TextBox16.Text, prnFont2, Brushes.Black, recF, fmt)
            recF.Y = intOffset2 + 275
            C1PdfDocument1.DrawString(TextBox17.Text, prnFont2, Brushes.Black, recF, fmt)
            recF.Y = intOffset2 + 285
            C1PdfDocument1.DrawString(TextBox18.Text, prnFont2, Brushes.Black, recF, fmt)
            recF.Y = intOffset2 + 295
            C1PdfDocument1.DrawString(TextBox19.Text, prnFont2, Brushes.Black, recF, fmt)

            '*****************Slip 1

            recF = New RectangleF(intOffset1, intOffset2, 1000, 25)
            ' Alignment goes back to Near for the slip; without this, slip text would be
            ' right-aligned in 1000-wide boxes and run off the page.
            fmt.Alignment = StringAlignment.Near
            recF.Y = intOffset2 + 550
            recF.X = intOffset1 + 560
            C1PdfDocument1.DrawString(TextBox31.Text, prnFont9, Brushes.Black, recF, fmt)

            recF.X = intOffset1 + 28
            recF.Y = intOffset2 + 555
            ' Name, address and city are cut to their first 20 characters for the slip.
            C1PdfDocument1.DrawString(Mid(TextBox7.Text, 1, 20), prnFont4, Brushes.Black, recF, fmt)
            recF.Y = intOffset2 + 571
            C1PdfDocument1.DrawString(Mid(TextBox9.Text, 1, 20), prnFont4, Brushes.Black, recF, fmt)
            recF.Y = intOffset2 + 588
            C1PdfDocument1.DrawString(Mid(TextBox10.Text, 1, 20), prnFont4, Brushes.Black, recF, fmt)

            recF.X = intOffset1 + 280    'account no.
            C1PdfDocument1.DrawString(Me.TextBox5.Text, prnFont10, Brushes.Black, recF, fmt)

            '2nd block
            recF.X = intOffset1 + intX1stBlock      'account no.
            recF.Y = intOffset2 + intY1stBlock

            If Me.TextBox5.TextLength = 0 Then
                C1PdfDocument1.DrawString("0", prnFont1, Brushes.Black, recF, fmt)
            Else
                ' Dashes are removed and the value is parsed as an integer, which drops leading
                ' zeros: "0012-345" prints as "12345". Non-digit text or a value above
                ' Integer.MaxValue throws here and ends the print with the message box.
                C1PdfDocument1.DrawString(CStr(Integer.Parse(Me.TextBox5.Text.Replace("-", ""))), prnFont1, Brushes.Black, recF, fmt)
            End If

            recF.X = intOffset1 + intX2ndBlock     'fein number
            If Me.TextBox6.TextLength = 0 Then
                C1PdfDocument1.DrawString("0", prnFont1, Brushes.Black, recF, fmt)
            Else
                C1PdfDocument1.DrawString(Me.TextBox6.Text.Replace("-", ""), prnFont1, Brushes.Black, recF, fmt)
            End If

            recF.X = intOffset1 + intX3rdBlock
            ' Val returns 0 for empty or non-numeric text, so such counts print as "0".
            If Val(Me.TextBox20.Text) = 0 Then
                C1PdfDocument1.DrawString("0", prnFont1, Brushes.Black, recF, fmt)
            Else
                C1PdfDocument1.DrawString(Me.TextBox20.Text, prnFont1, Brushes.Black, recF, fmt)
            End If
            recF.X = intOffset1 + intX5thBlock
            If Val(Me.TextBox21.Text) = 0 Then
                C1PdfDocument1.DrawString("0", prnFont1, Brushes.Black, recF, fmt)
            Else
                C1PdfDocument1.DrawString(Me.TextBox21.Text, prnFont1, Brushes.Black, recF, fmt)
            End If
            recF.X = intOffset1 + intX1stBlock
            recF.Y = intOffset2 + intY1stBlock + 12
            If Val(Me.TextBox22.Text) = 0 Then
                C1PdfDocument1.DrawString("0", prnFont1, Brushes.Black, recF, fmt)
            Else
                C1PdfDocument1.DrawString(Me.TextBox22.Text, prnFont1, Brushes.Black, recF, fmt)
            End If
            recF.X = intOffset1 + intX2ndBlock
            ' Decimal.Parse reads the comma-grouped text written by FormatNumber; text it cannot
            ' parse throws and goes to the Catch.
            If Decimal.Parse(Me.TextBox11.Text) = 0 Then
                C1PdfDocument1.DrawString("0", prnFont1, Brushes.Black, recF, fmt)
            Else
                C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox11.Text, 0, False), prnFont1, Brushes.Black, recF, fmt)
            End If

            recF.X = intOffset1 + intX3rdBlock
            If Decimal.Parse(Me.TextBox12.Text) = 0 Then
                C1PdfDocument1.DrawString("0", prnFont1, Brushes.Black, recF, fmt)
            Else
                C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox12.Text, 0, False), prnFont1, Brushes.Black, recF, fmt)
            End If


            recF.X = intOffset1 + intX5thBlock
            If Decimal.Parse(Me.TextBox13.Text) = 0 Then
                C1PdfDocument1.DrawString("0", prnFont1, Brushes.Black, recF, fmt)
            Else
                C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox13.Text, 0, False), prnFont1, Brushes.Black, recF, fmt)
            End If

            recF.X = intOffset1 + intX1stBlock
            recF.Y = intOffset2 + intY1stBlock + 24
            If Decimal.Parse(Me.TextBox14.Text) = 0 Then
                C1PdfDocument1.DrawString("0", prnFont1, Brushes.Black, recF, fmt)
            Else
                C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox14.Text, 0, False), prnFont1, Brushes.Black, recF, fmt)
            End If

            recF.X = intOffset1 + intX2ndBlock
            If Decimal.Parse(Me.TextBox15.Text) = 0 Then
                C1PdfDocument1.DrawString("0", prnFont1, Brushes.Black, recF, fmt)
            Else
                C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox15.Text, 0, False), prnFont1, Brushes.Black, recF, fmt)
            End If

            recF.X = intOffset1 + intX3rdBlock
            If Decimal.Parse(Me.TextBox16.Text) = 0 Then
                C1PdfDocument1.DrawString("0", prnFont1, Brushes.Black, recF, fmt)
            Else
                C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox16.Text, 0, False), prnFont1, Brushes.Black, recF, fmt)
            End If

            recF.X = intOffset1 + intX5thBlock
            If Decimal.Parse(Me.TextBox17.Text) = 0 Then
                C1PdfDocument1.DrawString("0", prnFont1, Brushes.Black, recF, fmt)
            Else
                C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox17.Text, 0, False), prnFont1, Brushes.Black, recF, fmt)
            End If

            recF.X = intOffset1 + intX1stBlock
            recF.Y = intOffset2 + intY1stBlock + 36
            If Decimal.Parse(Me.TextBox18.Text) = 0 Then
                C1PdfDocument1.DrawString("0", prnFont1, Brushes.Black, recF, fmt)
            Else
                C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox18.Text, 0, False), prnFont1, Brushes.Black, recF, fmt)
            End If

            recF.X = intOffset1 + intX2ndBlock
            If Decimal.Parse(Me.TextBox19.Text) = 0 Then
                C1PdfDocument1.DrawString("0", prnFont1, Brushes.Black, recF, fmt)
            Else
                C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox19.Text, 0, False), prnFont1, Brushes.Black, recF, fmt)
            End If

            recF.X = intOffset1 + intX3rdBlock
            ' The box is marked with an "X" when the checkbox is ticked and left blank otherwise;
            ' the same pattern repeats for CheckBox3 below.
            If CheckBox1.Checked Then
                C1PdfDocument1.DrawString("X", prnFont1, Brushes.Black, recF, fmt)
            Else
                C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
            End If
            recF.X = intOffset1 + intX5thBlock
            ' This slip position always prints "-0-", whatever the form holds.
            C1PdfDocument1.DrawString("-0-", prnFont1, Brushes.Black, recF, fmt)

            recF.X = intOffset1 + intX1stBlock
            recF.Y = intOffset2 + intY1stBlock + 48
            If CheckBox3.Checked Then
                C1PdfDocument1.DrawString("X", prnFont1, Brushes.Black, recF, fmt)
            Else
                C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
            End If

            recF.X = intOffset1 + intX2ndBlock
            ' A date typed in c1DateEdit1 is reprinted as day-month-year; text CDate cannot read
            ' throws.
            If c1DateEdit1.TextLength > 0 Then
                C1PdfDocument1.DrawString(CDate(c1DateEdit1.Text).ToString("dd-MMM-yy"), prnFont1, Brushes.Black, recF, fmt)
            Else
                C1PdfDocument1.DrawString("      ", prnFont1, Brushes.Black, recF, fmt)
            End If
            recF.X = intOffset1 + intX3rdBlock
            C1PdfDocument1.DrawString("-", prnFont1, Brushes.Black, recF, fmt)
            recF.X = intOffset1 + intX5thBlock
            C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)

            ' These three slip rows only receive spaces, so they stay blank on the printout.
            recF.X = intOffset1 + intX1stBlock
            recF.Y = intOffset2 + intY1stBlock + 60
            C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
            recF.X = intOffset1 + intX2ndBlock
            C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
            recF.X = intOffset1 + intX3rdBlock
            C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
            recF.X = intOffset1 + intX5thBlock
            C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)

            recF.X = intOffset1 + intX1stBlock
            recF.Y = intOffset2 + intY1stBlock + 72
            C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
            recF.X = intOffset1 + intX2ndBlock
            C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
            recF.X = intOffset1 + intX3rdBlock
            C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
            recF.X = intOffset1 + intX5thBlock
            C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)

            recF.X = intOffset1 + intX1stBlock
            recF.Y = intOffset2 + intY1stBlock + 84
            C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
            recF.X = intOffset1 + intX2ndBlock
            C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
            recF.X = intOffset1 + intX3rdBlock
            C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
            recF.X = intOffset1 + intX5thBlock
            C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)

            ' The bottom line repeats the total due from TextBox19, followed by the scan line as
            ' stored.
            recF.Y = intOffset2 + 745
            recF.X = intOffset1 + intX1stBlock
            C1PdfDocument1.DrawString(ConvertPrintingAmount(Me.TextBox19.Text, 0, False), prnFont1, Brushes.Black, recF, fmt)
            recF.X = intOffset1 + 245
            C1PdfDocument1.DrawString(Me.TextBox32.Text, prnFont11, Brushes.Black, recF, fmt)

            '***********************page end
            C1PictureBox2.Focus()
            TabControl1.SelectedIndex = 1
            intPageNo = 1
            intRowCount = Me.C1FlexGrid1.Rows.Count
            intTotalPageNo = 1
            ' Detail pages hold eight grid rows each, so pages = ceiling(rows / 8): 17 rows give
            ' 3, 16 give 2, and an empty grid still counts 1.
            If intRowCount > 0 Then intTotalPageNo = IIf(intRowCount Mod 8 = 0, intRowCount / 8, Int(intRowCount / 8) + 1)

            C1PdfDocument1.NewPage()

            ' The first detail page uses one form image; the continuation pages below use a
            ' different one and place the company name at slightly different coordinates.
            FL_RT_6AImage = My.Resources.FL_RT_6A
            Dim C1PictureBox2Position As Point = Me.C1PictureBox2.Bounds.Location
            If C1PictureBox2Position.Y < 0 Then Panel2.AutoScrollPosition = New Point(0, 0)
            C1PdfDocument1.DrawImage(FL_RT_6AImage, C1PdfDocument1.PageRectangle)
            fmt.LineAlignment = StringAlignment.Center
            fmt.Alignment = StringAlignment.Near

            recF = New RectangleF(intOffset1, intOffset2, 1000, 25)

            r1.Height = 27
            r1.Width = 143
            r1.Y = intOffset2 + 18
            r1.X = intOffset1 + intX1stBlock
            C1PdfDocument1.DrawImage(C1BarCode2.Image, r1)

            recF.Y = intOffset2 + 8
            recF.X = intOffset1 + 568
            C1PdfDocument1.DrawString(TextBox31.Text, prnFont9, Brushes.Black, recF, fmt)

            recF.Y = intOffset2 + 35
            recF.X = intOffset1 + 558
            ' The page number and the total page count are printed side by side, 25 units apart.
            C1PdfDocument1.DrawString(CStr(intPageNo), prnFont1, Brushes.Black, recF, fmt)

            recF.X = intOffset1 + 583
            C1PdfDocument1.DrawString(CStr(intTotalPageNo), prnFont1, Brushes.Black, recF, fmt)

            recF.Y = intOffset2 + 72
            recF.X = intOffset1 + 237
            C1PdfDocument1.DrawString(TextBox7.Text, prnFont1, Brushes.Black, recF, fmt)

            recF.Y = intOffset2 + intY2ndBlock
            recF.X = intOffset1 + intX1stBlock
            If Me.TextBox5.TextLength = 0 Then
                C1PdfDocument1.DrawString("0", prnFont1, Brushes.Black, recF, fmt)
            Else
                C1PdfDocument1.DrawString(CStr(Integer.Parse(Me.TextBox5.Text.Replace("-", ""))), prnFont1, Brushes.Black, recF, fmt)
            End If

            recF.X = intOffset1 + intX2ndBlock 'FEIN NO.
            If Me.TextBox6.TextLength = 0 Then
                C1PdfDocument1.DrawString("0", prnFont1, Brushes.Black, recF, fmt)
            Else
                C1PdfDocument1.DrawString(Me.TextBox6.Text.Replace("-", ""), prnFont1, Brushes.Black, recF, fmt)
            End If

            recF.X = intOffset1 + intX3rdBlock
            If Me.TextBox1.TextLength > 0 Then
                ' A non-date in TextBox1 leaves this cell empty instead of throwing.
                If IsDate(Me.TextBox1.Text) Then C1PdfDocument1.DrawString(CDate(Me.TextBox1.Text).ToString("dd-MMM-yy"), prnFont1, Brushes.Black, recF, fmt)
            Else
                C1PdfDocument1.DrawString("      ", prnFont1, Brushes.Black, recF, fmt)
            End If

            recF.X = intOffset1 + intX5thBlock
            C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)

            ' Each detail line is 24 units below the previous one, counted from the account row,
            ' with lines numbered 1 to 21.
            Dim intFromOffset As Integer = 24

            If Me.C1FlexGrid1.Rows.Count = 0 Then
                For lngCount As Integer = 1 To 21
                    recF.Y = intOffset2 + intY2ndBlock + lngCount * intFromOffset
                    recF.X = intOffset1 + intX1stBlock
                    C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
                    recF.X = intOffset1 + intX2ndBlock
                    C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
                    recF.X = intOffset1 + intX3rdBlock
                    C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
                    recF.X = intOffset1 + intX5thBlock
                    C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
                Next lngCount
            Else
                Dim decTemp1 As Decimal
                Dim decTemp2 As Decimal
                Dim decTemp3 As Decimal
                Dim decTemp4 As Decimal
                Dim intLineNo As Integer

                ' intRowCount is reused here to count rows on the current page. decTemp1 and
                ' decTemp2 hold page subtotals, and decTemp3 and decTemp4 hold running totals
                ' across all pages.
                intRowCount = 0
                intLineNo = 0
                decTemp1 = 0
                decTemp2 = 0
                decTemp3 = 0
                decTemp4 = 0

                For lngCount As Integer = 0 To Me.C1FlexGrid1.Rows.Count - 1
                    ' The check runs before drawing the next row, so a grid whose row count is an
                    ' exact multiple of eight never starts an empty extra page.
                    If intRowCount = 8 Then
                        intLineNo = intLineNo + 1
                        For lngTemp As Integer = intLineNo To 21
                            recF.Y = intOffset2 + intY2ndBlock + lngTemp * intFromOffset
                            recF.X = intOffset1 + intX1stBlock
                            C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
                            recF.X = intOffset1 + intX2ndBlock
                            C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
                            recF.X = intOffset1 + intX3rdBlock
                            C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
                            recF.X = intOffset1 + intX5thBlock
                            Select Case lngTemp
                                Case 18
                                    C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(decTemp1.ToString), 2).Replace("$", "").Replace(",", ""), prnFont1, Brushes.Black, recF, fmt)
                                Case 19
                                    C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(decTemp2.ToString), 2).Replace("$", "").Replace(",", ""), prnFont1, Brushes.Black, recF, fmt)
                                Case Else
                                    C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
                            End Select
                        Next lngTemp

                        ' The page counters and page subtotals reset, but decTemp3 and decTemp4
                        ' keep adding up across pages.
                        intRowCount = 0
                        intPageNo = intPageNo + 1
                        intLineNo = 0
                        decTemp1 = 0
                        decTemp2 = 0

                        C1PdfDocument1.NewPage()

                        FL_RT_6AImage = My.Resources.rt6a_alt
                        C1PdfDocument1.DrawImage(FL_RT_6AImage, C1PdfDocument1.PageRectangle)
                        fmt.LineAlignment = StringAlignment.Center
                        fmt.Alignment = StringAlignment.Near

                        recF = New RectangleF(intOffset1, intOffset2, 1000, 25)

                        r1.Height = 27
                        r1.Width = 143
                        r1.Y = intOffset2 + 18
                        r1.X = intOffset1 + intX1stBlock
                        C1PdfDocument1.DrawImage(C1BarCode2.Image, r1)

                        recF.Y = intOffset2 + 8
                        recF.X = intOffset1 + 568
                        C1PdfDocument1.DrawString(TextBox31.Text, prnFont9, Brushes.Black, recF, fmt)

                        recF.Y = intOffset2 + 35
                        recF.X = intOffset1 + 558
                        C1PdfDocument1.DrawString(CStr(intPageNo), prnFont1, Brushes.Black, recF, fmt)

                        recF.X = intOffset1 + 583
                        C1PdfDocument1.DrawString(CStr(intTotalPageNo), prnFont1, Brushes.Black, recF, fmt)

                        recF.Y = intOffset2 + 68
                        recF.X = intOffset1 + 227
                        C1PdfDocument1.DrawString(TextBox7.Text, prnFont1, Brushes.Black, recF, fmt)

                        recF.Y = intOffset2 + intY2ndBlock
                        recF.X = intOffset1 + intX1stBlock
                        If Me.TextBox5.TextLength = 0 Then
                            C1PdfDocument1.DrawString("0", prnFont1, Brushes.Black, recF, fmt)
                        Else
                            C1PdfDocument1.DrawString(CStr(Integer.Parse(Me.TextBox5.Text.Replace("-", ""))), prnFont1, Brushes.Black, recF, fmt)
                        End If

                        recF.X = intOffset1 + intX2ndBlock     'fein number
                        If Me.TextBox6.TextLength = 0 Then
                            C1PdfDocument1.DrawString("0", prnFont1, Brushes.Black, recF, fmt)
                        Else
                            C1PdfDocument1.DrawString(Me.TextBox6.Text.Replace("-", ""), prnFont1, Brushes.Black, recF, fmt)
                        End If

                        recF.X = intOffset1 + intX3rdBlock
                        If Me.TextBox1.TextLength > 0 Then
                            If IsDate(Me.TextBox1.Text) Then C1PdfDocument1.DrawString(CDate(Me.TextBox1.Text).ToString("dd-MMM-yy"), prnFont1, Brushes.Black, recF, fmt)
                        Else
                            C1PdfDocument1.DrawString("      ", prnFont1, Brushes.Black, recF, fmt)
                        End If

                        recF.X = intOffset1 + intX5thBlock
                        C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)

                    End If
                    ' Each grid row takes two lines: the first holds columns 1 to 5, and the
                    ' second is blank apart from column 6 in the amount column.
                    intLineNo = intLineNo + 1
                    recF.Y = intOffset2 + intY2ndBlock + intLineNo * intFromOffset
                    recF.X = intOffset1 + intX1stBlock
                    ' Concatenating with an empty string turns a Nothing cell into empty text
                    ' before the dashes are removed.
                    C1PdfDocument1.DrawString((Me.C1FlexGrid1.Item(lngCount, 1) & "").Replace("-", ""), prnFont1, Brushes.Black, recF, fmt)
                    recF.X = intOffset1 + intX2ndBlock
                    ' Columns 2 to 4 are read with ToString, so an empty (Nothing) cell there
                    ' throws, unlike column 1.
                    C1PdfDocument1.DrawString(Me.C1FlexGrid1.Item(lngCount, 2).ToString.ToUpper, prnFont1, Brushes.Black, recF, fmt)
                    recF.X = intOffset1 + intX3rdBlock
                    C1PdfDocument1.DrawString(Me.C1FlexGrid1.Item(lngCount, 3).ToString.ToUpper, prnFont1, Brushes.Black, recF, fmt)
                    recF.X = intOffset1 + intX4thBlock
                    C1PdfDocument1.DrawString(Me.C1FlexGrid1.Item(lngCount, 4).ToString.ToUpper, prnFont1, Brushes.Black, recF, fmt)

                    recF.X = intOffset1 + intX5thBlock
                    ' A cell that does not parse as a decimal throws and ends the print with the
                    ' message box.
                    If Decimal.Parse(Me.C1FlexGrid1.Item(lngCount, 5)) = 0 Then
                        C1PdfDocument1.DrawString("0", prnFont1, Brushes.Black, recF, fmt)
                    Else
                        ' The currency sign and thousands separators are removed, so 12345.6
                        ' prints as "12345.60".
                        C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(Me.C1FlexGrid1.Item(lngCount, 5)), 2).Replace("$", "").Replace(",", ""), prnFont1, Brushes.Black, recF, fmt)
                    End If

                    intLineNo = intLineNo + 1
                    recF.Y = intOffset2 + intY2ndBlock + intLineNo * intFromOffset
                    recF.X = intOffset1 + intX1stBlock
                    C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
                    recF.X = intOffset1 + intX2ndBlock
                    C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
                    recF.X = intOffset1 + intX3rdBlock
                    C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)

                    recF.X = intOffset1 + intX5thBlock
                    If Decimal.Parse(Me.C1FlexGrid1.Item(lngCount, 6)) = 0 Then
                        C1PdfDocument1.DrawString("0", prnFont1, Brushes.Black, recF, fmt)
                    Else
                        C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(Me.C1FlexGrid1.Item(lngCount, 6)), 2).Replace("$", "").Replace(",", ""), prnFont1, Brushes.Black, recF, fmt)
                    End If

                    intRowCount = intRowCount + 1
                    ' The grid cells are added straight into Decimal totals, so non-numeric cell
                    ' values throw here too.
                    decTemp1 = decTemp1 + Me.C1FlexGrid1.Item(lngCount, 5)
                    decTemp2 = decTemp2 + Me.C1FlexGrid1.Item(lngCount, 6)
                    decTemp3 = decTemp3 + Me.C1FlexGrid1.Item(lngCount, 5)
                    decTemp4 = decTemp4 + Me.C1FlexGrid1.Item(lngCount, 6)
                Next lngCount

                intLineNo = intLineNo + 1
                For lngAdded As Integer = intLineNo To 21
                    recF.Y = intOffset2 + intY2ndBlock + lngAdded * intFromOffset
                    recF.X = intOffset1 + intX1stBlock
                    C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
                    recF.X = intOffset1 + intX2ndBlock
                    C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
                    recF.X = intOffset1 + intX3rdBlock
                    C1PdfDocument1.DrawString(" ", prnFont1, Brushes.Black, recF, fmt)
                    recF.X = intOffset1 + intX5thBlock
                    Select Case lngAdded
                        Case 18
                            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(decTemp1.ToString), 2).Replace("$", "").Replace(",", ""), prnFont1, Brushes.Black, recF, fmt)
                        Case 19
                            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(decTemp2.ToString), 2).Replace("$", "").Replace(",", ""), prnFont1, Brushes.Black, recF, fmt)
                        Case 20
                            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(decTemp3.ToString), 2).Replace("$", "").Replace(",", ""), prnFont1, Brushes.Black, recF, fmt)
                        Case 21
                            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(decTemp4.ToString), 2).Replace("$", "").Replace(",", ""), prnFont1, Brushes.Black, recF, fmt)
                        Case Else
                            C1PdfDocument1.DrawString("-", prnFont1, Brushes.Black, recF, fmt)
                    End Select
                Next lngAdded
            End If

            ' The PDF must be saved before StartAndWaitProcess receives its path; Finally deletes
            ' the file once that call returns.
            C1PdfDocument1.Save(strTempFileName)
            StartAndWaitProcess(strTempFileName)
        Catch ex As Exception
            ' Any failure, including the parse errors above, ends the print here, and pages drawn
            ' so far are not saved.
            MsgBox("Unable to print the report: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The file is removed on both success and failure, so no copy stays in the company
            ' folder; the Exists check covers a save that never happened.
            If IO.File.Exists(strTempFileName) Then My.Computer.FileSystem.DeleteFile(strTempFileName)
        End Try

    End Sub
End Class
