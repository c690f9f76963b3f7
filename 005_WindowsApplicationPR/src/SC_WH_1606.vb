' Fills a state withholding return form for the state, year and quarter held in program globals,
' then renders it as a PDF over a scanned form image. On load, RetrieveInfomation reads company,
' preparer, withholding, deposit and W-2 figures through shared helpers and writes them as
' formatted text into the form's boxes. When the print button is clicked, PrintPage copies each
' box's current text, including hand edits, onto the page at the box's on-screen position scaled
' down. The file is then saved under the company's folder, passed to StartAndWaitProcess and
' deleted. The fonts, format and image a page is drawn with are queued in m_PrintResources and
' released only after the document has been saved.
Imports System.IO
Imports C1.C1Pdf
Imports System.Drawing.Printing
Imports System.Drawing.Text

Class SC_WH_1606

    ''' <summary>
    ''' Closes the form; nothing typed into the boxes is stored anywhere by this class.
    ''' </summary>
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fills the form once when it opens; no other handler in this class calls RetrieveInfomation
    ''' again.
    ''' </summary>
    Private Sub SC_WH_1606_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        Call RetrieveInfomation()
    End Sub
    ''' <summary>
    ''' Every value comes from g_strState, g_Year, g_Quarter and helper calls, not from what the
    ''' user typed, so running it again overwrites hand edits. Amounts are written already rounded
    ''' to two decimals by FormatNumber, and PrintPage later parses that text back.
    ''' </summary>
    Private Sub RetrieveInfomation()
        'THE common part of form load and refresh object
        Dim strState As String
        Dim strYear As String
        Dim strQuarter As String
        Dim dtBeginDate As Date
        Dim dtEndDate As Date
        Dim dEEAmount As Decimal
        Dim dEEZIPAmount As Decimal
        Dim dEEMEDXAmount As Decimal
        Dim arrCompany As Hashtable
        Dim dStateTaxWithheld As Single
        Dim dTaxesDepositPaid As Single
        Dim dStateTaxWithheldBefore As Decimal
        Dim dTaxesDepositPaidBefore As Decimal
        Dim dTotalWithholding As Single
        Dim KKKK As String

        Dim dCollection As Decimal
        Dim dOtherLevyAmount As Decimal
        Dim dChildSupportAmount As Decimal
        Dim arrPreparer As Hashtable
        Dim dW2StateWages As Decimal
        Dim dW2StateIncomeTaxWithheld As Decimal

        Dim iNumW2 As Integer
        Dim dQtr As Decimal
        Dim dWit As Decimal


        ' Year and quarter are text, turned into numbers with Val below. A quarter outside 1 to 4,
        ' including an empty one that gives 0, produces an invalid month, and the DateTime
        ' constructor throws.
        strState = g_strState
        strYear = g_Year
        strQuarter = g_Quarter


        Dim LastDayOfQuarter As Date
        ' Quarter q starts in month 3q-2, so quarter 2 begins on April 1.
        dtBeginDate = New System.DateTime(Val(strYear), 3 * Val(strQuarter) - 2, 1)
        ' Holds the first day of the quarter's last month, June 1 for quarter 2. One month later
        ' minus one day gives June 30. For quarter 4 it goes Dec 1, then Jan 1 of the next year,
        ' then Dec 31, so AddMonths handles the year rollover.
        LastDayOfQuarter = New System.DateTime(dtBeginDate.Year, dtBeginDate.Month + 2, 1)
        dtEndDate = LastDayOfQuarter.AddMonths(1).AddDays(-1)

        arrCompany = New Hashtable
        ' The helper fills the table under integer keys 0 to 7. A Hashtable returns Nothing for a
        ' key that was never added, and a TextBox shows Nothing as empty text.
        RetrieveCompanyInfomation(arrCompany)
        TextBox7.Text = arrCompany.Item(0) 'Company
        TextBox1.Text = arrCompany.Item(1) 'Address
        TextBox2.Text = arrCompany.Item(2) 'City or Town
        TextBox3.Text = arrCompany.Item(3) 'State
        TextBox4.Text = arrCompany.Item(4) 'ZIP
        ' Keys 5, 6 and 7 are joined into one line in the form "5, 6 7".
        TextBox5.Text = arrCompany.Item(5) & ", " & arrCompany.Item(6) & " " & arrCompany.Item(7) 'Telephone

        TextBox6.Text = GetStateID(strState, PR_StateIDType._SWTID)
        TextBox8.Text = strYear
        dStateTaxWithheldBefore = 0.0
        ' Withholding for the selected quarter only, using dtBeginDate and dtEndDate as just
        ' computed. The loop further down reassigns both dates for each quarter, so this call and
        ' the deposit call must stay before it.
        dStateTaxWithheldBefore = GetStateDeductionAmountExept1099(dtBeginDate, dtEndDate, g_strState, PR_DeductionDefault._StateWT)
        TextBox10.Text = FormatNumber(dStateTaxWithheldBefore, 2)

        'Get total tax deposit paid From state W,941,943,SUI for the quarter.
        dTaxesDepositPaidBefore = 0.0
        ' Deposits toward the SWT subject for the same date range, compared below against the
        ' withholding above.
        dTaxesDepositPaidBefore = GetTaxesDepositPaid(g_Year, dtBeginDate, dtEndDate, PR_Subject._SWT, strState, 0)
        TextBox11.Text = FormatNumber(dTaxesDepositPaidBefore, 2)
        ' Only one of the two result paths is filled. With 1,000.00 deposited and 1,200.00
        ' withheld, TextBox13 and TextBox17 get 200.00 and TextBox12 is not touched. Equal amounts
        ' take this branch and show 0.00.
        If dTaxesDepositPaidBefore >= dStateTaxWithheldBefore Then
            'Have overpayment1 in year, quarter1
            TextBox12.Text = FormatNumber(dTaxesDepositPaidBefore - dStateTaxWithheldBefore, 2)
        Else
            TextBox13.Text = FormatNumber(dStateTaxWithheldBefore - dTaxesDepositPaidBefore, 2)
            ' The balance is copied as text, so editing TextBox13 later does not change TextBox17.
            TextBox17.Text = TextBox13.Text
        End If
        ' These three start at zero and print as 0.00 unless the user types another amount before
        ' printing.
        TextBox14.Text = "0.00" 'Carry over from year- Overpayment1
        TextBox15.Text = "0.00" 'Refund Check - year Overpayment1
        TextBox16.Text = "0.00" 'Penality, Interest, other adjust
        '---quarterly totals
        Dim nYearTotal As Decimal = 0
        Dim nQuarterTotal As Decimal = 0
        Dim iq As Integer
        ' nYearTotal holds one quarter's withholding, and nQuarterTotal adds up all four. With
        ' 100, 200, 300 and 400, TextBox29 to TextBox32 show those amounts and TextBox25 shows
        ' 1,000.00.
        For iq = 1 To 4
            ' Same quarter-to-date arithmetic as above, now for each quarter of the year in turn.
            ' After the loop, dtBeginDate and dtEndDate hold the fourth quarter's range.
            dtBeginDate = New System.DateTime(Val(strYear), 3 * Val(iq) - 2, 1)
            LastDayOfQuarter = New System.DateTime(dtBeginDate.Year, dtBeginDate.Month + 2, 1)
            dtEndDate = LastDayOfQuarter.AddMonths(1).AddDays(-1)
            nYearTotal = GetStateDeductionAmountExept1099(dtBeginDate, dtEndDate, g_strState, PR_DeductionDefault._StateWT)

            Select Case iq
                Case 1 : TextBox29.Text = FormatNumber(nYearTotal, 2)
                Case 2 : TextBox30.Text = FormatNumber(nYearTotal, 2)
                Case 3 : TextBox31.Text = FormatNumber(nYearTotal, 2)
                Case 4 : TextBox32.Text = FormatNumber(nYearTotal, 2)
            End Select
            nQuarterTotal += nYearTotal
        Next
        TextBox25.Text = FormatNumber(nQuarterTotal, 2)
        '----

        iNumW2 = 0
        dW2StateWages = 0.0
        dW2StateIncomeTaxWithheld = 0.0
        ' The three variables are zeroed first, so any that RetrieveStateW2Information leaves
        ' unset show as 0.00 or a count of 0.
        RetrieveStateW2Information(iNumW2, dW2StateWages, dW2StateIncomeTaxWithheld, g_Year, g_strState)
        TextBox26.Text = FormatNumber(dW2StateIncomeTaxWithheld, 2)
        TextBox27.Text = FormatNumber(dW2StateWages, 2)
        TextBox28.Text = iNumW2.ToString

        ' Copies the W-2 withholding text at load time only; later edits to TextBox26 do not reach
        ' TextBox33.
        TextBox33.Text = TextBox26.Text

        'Prepared by
        arrPreparer = New Hashtable
        ' Only keys 13 and 16 of the preparer table are used on this form; a missing key leaves
        ' its box empty.
        RetrievePreparerInformation(arrPreparer)
        TextBox18.Text = arrPreparer.Item(13) '"Prepared by"
        TextBox19.Text = arrPreparer.Item(16) 'Title

    End Sub
    ''' <summary>
    ''' The page is built in the form's C1PdfDocument1, which is cleared before and after use, so a
    ''' second click starts from an empty document. The file goes into the folder formed by
    ''' g_strDatabasePath plus g_strMyCompanyID, which must already exist. Any exception from
    ''' drawing, saving or launching is shown in a message box instead of being thrown on.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Dim strWorkingDir As String
        Dim filename As String

        C1PdfDocument1.Clear()

        strWorkingDir = g_strDatabasePath & g_strMyCompanyID & Chr(92)
        filename = strWorkingDir & "WH_1606.pdf"
        Try
            PrintPage()
            C1PdfDocument1.Save(filename)

            ' Finally deletes the file as soon as StartAndWaitProcess returns, so whatever shows
            ' the PDF must be done with it by then.
            StartAndWaitProcess(filename)

        Catch ex As Exception
            MsgBox("Can't Show Report:" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The existence check keeps the delete from throwing when the failure came before the
            ' file was written.
            If File.Exists(filename) Then
                My.Computer.FileSystem.DeleteFile(filename)
            End If
            C1PdfDocument1.Clear()
            ' Runs on both success and failure, so objects queued by a PrintPage that stopped
            ' early are released too.
            DisposePrintResources(m_PrintResources)
        End Try
    End Sub

    ' The fonts, format and form image the page draws with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)

    ''' <summary>
    ''' Draws the form image across the whole page, then the text of each box at the box's form
    ''' location, scaled by 0.725 across and 0.712 down; OffsetX and OffsetY add a shift that is
    ''' zero here. A box at (400, 300) on the form lands at (290, 213.6) on the page. Text fields
    ''' use a 1000 by 25 rectangle, left-aligned and vertically centred. Amounts use narrower
    ''' right-aligned rectangles, so each figure ends at the scaled X plus the rectangle's width.
    ''' </summary>
    Private Sub PrintPage()
        Dim F10 As New Drawing.Font("Verdana", 11)
        Dim F11 As New Drawing.Font("Verdana", 12)
        Dim dLineWidth As Integer

        Dim OffsetX As Integer = 0
        Dim OffsetY As Integer = 0
        Dim PrintScaleWidthMultiplierOne As Single = 0.725
        Dim PrintScaleHeightMultiplierOne As Single = 0.712

        Dim rectPage As New RectangleF
        Dim sFormatCenter As New StringFormat
        rectPage = C1PdfDocument1.PageRectangle
        Dim ImageeR As Image = Nothing

        Try

            ImageeR = My.Resources.SC_WH_1606
            ' Drawn first so every string after it is placed on top of the form image.
            C1PdfDocument1.DrawImage(ImageeR, C1PdfDocument1.PageRectangle)

            rectPage = New RectangleF(OffsetX, OffsetY, 1000, 25)
            sFormatCenter.LineAlignment = System.Drawing.StringAlignment.Center

            sFormatCenter.Alignment = System.Drawing.StringAlignment.Near

            ' The single rectangle is reused for every field, and only the coordinates assigned
            ' before each DrawString change. A field whose X or Y is not set keeps the value left
            ' by the field before it.
            rectPage.Y = OffsetY + TextBox9.Location.Y * PrintScaleHeightMultiplierOne
            rectPage.X = OffsetX + TextBox9.Location.X * PrintScaleWidthMultiplierOne
            C1PdfDocument1.DrawString(TextBox9.Text, F10, Brushes.Black, rectPage, sFormatCenter)

            rectPage.X = OffsetX + TextBox6.Location.X * PrintScaleWidthMultiplierOne
            rectPage.Y = OffsetY + TextBox6.Location.Y * PrintScaleHeightMultiplierOne
            C1PdfDocument1.DrawString(TextBox6.Text, F10, Brushes.Black, rectPage, sFormatCenter)
            rectPage.Y = OffsetY + TextBox7.Location.Y * PrintScaleHeightMultiplierOne
            rectPage.X = OffsetX + TextBox7.Location.X * PrintScaleWidthMultiplierOne
            C1PdfDocument1.DrawString(TextBox7.Text, F10, Brushes.Black, rectPage, sFormatCenter)

            If CheckBox1.Checked Then
                ' The first three check marks are drawn 5 units above their scaled position,
                ' unlike those for CheckBox7 and CheckBox8. Every checked box gets the same
                ' Chr(78) mark, and unchecked boxes print nothing.
                rectPage.Y = OffsetY + CheckBox1.Location.Y * PrintScaleHeightMultiplierOne - 5
                rectPage.X = OffsetX + CheckBox1.Location.X * PrintScaleWidthMultiplierOne
                C1PdfDocument1.DrawString(Chr(78), F10, Brushes.Black, rectPage, sFormatCenter)
            End If
            If CheckBox2.Checked Then
                rectPage.Y = OffsetY + CheckBox2.Location.Y * PrintScaleHeightMultiplierOne - 5
                rectPage.X = OffsetX + CheckBox2.Location.X * PrintScaleWidthMultiplierOne
                C1PdfDocument1.DrawString(Chr(78), F10, Brushes.Black, rectPage, sFormatCenter)
            End If
            If CheckBox3.Checked Then
                rectPage.Y = OffsetY + CheckBox3.Location.Y * PrintScaleHeightMultiplierOne - 5
                rectPage.X = OffsetX + CheckBox3.Location.X * PrintScaleWidthMultiplierOne
                C1PdfDocument1.DrawString(Chr(78), F10, Brushes.Black, rectPage, sFormatCenter)

            End If


            rectPage.X = OffsetX + TextBox8.Location.X * PrintScaleWidthMultiplierOne
            rectPage.Y = OffsetY + TextBox8.Location.Y * PrintScaleHeightMultiplierOne
            C1PdfDocument1.DrawString(TextBox8.Text, F10, Brushes.Black, rectPage, sFormatCenter)

            rectPage.X = OffsetX + TextBox1.Location.X * PrintScaleWidthMultiplierOne
            rectPage.Y = OffsetY + TextBox1.Location.Y * PrintScaleHeightMultiplierOne
            ' TextBox2 to TextBox5 keep TextBox1's X and change only Y, so the address lines print
            ' in one column.
            C1PdfDocument1.DrawString(TextBox1.Text, F10, Brushes.Black, rectPage, sFormatCenter)
            rectPage.Y = OffsetY + TextBox2.Location.Y * PrintScaleHeightMultiplierOne
            C1PdfDocument1.DrawString(TextBox2.Text, F10, Brushes.Black, rectPage, sFormatCenter)
            rectPage.Y = OffsetY + TextBox3.Location.Y * PrintScaleHeightMultiplierOne
            C1PdfDocument1.DrawString(TextBox3.Text, F10, Brushes.Black, rectPage, sFormatCenter)
            rectPage.Y = OffsetY + TextBox4.Location.Y * PrintScaleHeightMultiplierOne
            C1PdfDocument1.DrawString(TextBox4.Text, F10, Brushes.Black, rectPage, sFormatCenter)
            rectPage.Y = OffsetY + TextBox5.Location.Y * PrintScaleHeightMultiplierOne
            C1PdfDocument1.DrawString(TextBox5.Text, F10, Brushes.Black, rectPage, sFormatCenter)

            If CheckBox7.Checked Then
                rectPage.Y = OffsetY + CheckBox7.Location.Y * PrintScaleHeightMultiplierOne
                rectPage.X = OffsetX + CheckBox7.Location.X * PrintScaleWidthMultiplierOne
                C1PdfDocument1.DrawString(Chr(78), F10, Brushes.Black, rectPage, sFormatCenter)
            End If
            If CheckBox8.Checked Then
                rectPage.Y = OffsetY + CheckBox8.Location.Y * PrintScaleHeightMultiplierOne
                rectPage.X = OffsetX + CheckBox8.Location.X * PrintScaleWidthMultiplierOne
                C1PdfDocument1.DrawString(Chr(78), F10, Brushes.Black, rectPage, sFormatCenter)
            End If
            rectPage.Y = OffsetY + TextBox18.Location.Y * PrintScaleHeightMultiplierOne
            rectPage.X = OffsetX + TextBox18.Location.X * PrintScaleWidthMultiplierOne
            C1PdfDocument1.DrawString(TextBox18.Text, F10, Brushes.Black, rectPage, sFormatCenter)
            rectPage.Y = OffsetY + TextBox19.Location.Y * PrintScaleHeightMultiplierOne
            rectPage.X = OffsetX + TextBox19.Location.X * PrintScaleWidthMultiplierOne
            C1PdfDocument1.DrawString(TextBox19.Text, F10, Brushes.Black, rectPage, sFormatCenter)
            rectPage.Y = OffsetY + TextBox20.Location.Y * PrintScaleHeightMultiplierOne
            rectPage.X = OffsetX + TextBox20.Location.X * PrintScaleWidthMultiplierOne
            C1PdfDocument1.DrawString(TextBox20.Text, F10, Brushes.Black, rectPage, sFormatCenter)
            rectPage.Y = OffsetY + TextBox21.Location.Y * PrintScaleHeightMultiplierOne
            rectPage.X = OffsetX + TextBox21.Location.X * PrintScaleWidthMultiplierOne
            C1PdfDocument1.DrawString(TextBox21.Text, F10, Brushes.Black, rectPage, sFormatCenter)
            rectPage.Y = OffsetY + TextBox22.Location.Y * PrintScaleHeightMultiplierOne
            rectPage.X = OffsetX + TextBox22.Location.X * PrintScaleWidthMultiplierOne
            C1PdfDocument1.DrawString(TextBox22.Text, F10, Brushes.Black, rectPage, sFormatCenter)
            rectPage.Y = OffsetY + TextBox23.Location.Y * PrintScaleHeightMultiplierOne
            rectPage.X = OffsetX + TextBox23.Location.X * PrintScaleWidthMultiplierOne
            C1PdfDocument1.DrawString(TextBox23.Text, F10, Brushes.Black, rectPage, sFormatCenter)
            rectPage.Y = OffsetY + TextBox24.Location.Y * PrintScaleHeightMultiplierOne
            rectPage.X = OffsetX + TextBox24.Location.X * PrintScaleWidthMultiplierOne
            C1PdfDocument1.DrawString(TextBox24.Text, F10, Brushes.Black, rectPage, sFormatCenter)
            'Dollars cents
            rectPage = New RectangleF(OffsetX, OffsetY, 125, 25)
            sFormatCenter.Alignment = System.Drawing.StringAlignment.Far
            rectPage.X = OffsetX + TextBox10.Location.X * PrintScaleWidthMultiplierOne
            rectPage.Y = OffsetY + TextBox10.Location.Y * PrintScaleHeightMultiplierOne
            If TextBox10.TextLength > 0 Then
                ' The text is parsed back and reformatted, so a hand-edited amount still prints
                ' with two decimals. Each amount box must hold a number. A parse failure ends
                ' PrintPage at that field, and ActPrint_Click shows the error instead of the
                ' report.
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox10.Text), 2).ToString.Replace(Chr(36), ""), F10, Brushes.Black, rectPage, sFormatCenter)
            End If

            rectPage.Y = OffsetY + TextBox11.Location.Y * PrintScaleHeightMultiplierOne
            If TextBox11.TextLength > 0 Then
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox11.Text), 2).ToString.Replace(Chr(36), ""), F10, Brushes.Black, rectPage, sFormatCenter)
            End If

            rectPage.Y = OffsetY + TextBox12.Location.Y * PrintScaleHeightMultiplierOne
            If TextBox12.TextLength > 0 Then
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox12.Text), 2).ToString.Replace(Chr(36), ""), F10, Brushes.Black, rectPage, sFormatCenter)
            End If

            rectPage.Y = OffsetY + TextBox13.Location.Y * PrintScaleHeightMultiplierOne
            If TextBox13.TextLength > 0 Then
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox13.Text), 2).ToString.Replace(Chr(36), ""), F10, Brushes.Black, rectPage, sFormatCenter)
            End If
            rectPage.Y = OffsetY + TextBox16.Location.Y * PrintScaleHeightMultiplierOne
            If TextBox16.TextLength > 0 Then
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox16.Text), 2).ToString.Replace(Chr(36), ""), F10, Brushes.Black, rectPage, sFormatCenter)
            End If
            rectPage.Y = OffsetY + TextBox17.Location.Y * PrintScaleHeightMultiplierOne
            If TextBox17.TextLength > 0 Then
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox17.Text), 2).ToString.Replace(Chr(36), ""), F10, Brushes.Black, rectPage, sFormatCenter)
            End If
            rectPage.Y = OffsetY + TextBox25.Location.Y * PrintScaleHeightMultiplierOne
            If TextBox25.TextLength > 0 Then
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox25.Text), 2).ToString.Replace(Chr(36), ""), F10, Brushes.Black, rectPage, sFormatCenter)
            End If
            rectPage.Y = OffsetY + TextBox26.Location.Y * PrintScaleHeightMultiplierOne
            If TextBox26.TextLength > 0 Then
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox26.Text), 2).ToString.Replace(Chr(36), ""), F10, Brushes.Black, rectPage, sFormatCenter)
            End If
            rectPage.Y = OffsetY + TextBox27.Location.Y * PrintScaleHeightMultiplierOne
            If TextBox27.TextLength > 0 Then
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox27.Text), 2).ToString.Replace(Chr(36), ""), F10, Brushes.Black, rectPage, sFormatCenter)
            End If
            rectPage.Y = OffsetY + TextBox28.Location.Y * PrintScaleHeightMultiplierOne
            If TextBox28.TextLength > 0 Then
                ' TextBox28 holds the W-2 count, and it goes through the same two-decimal
                ' formatting, so 5 prints as 5.00.
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox28.Text), 2).ToString.Replace(Chr(36), ""), F10, Brushes.Black, rectPage, sFormatCenter)
            End If
            ' TextBox14 and TextBox15 share TextBox14's row and differ only in X, in 50-wide
            ' right-aligned rectangles.
            rectPage = New RectangleF(OffsetX, OffsetY, 50, 25)
            sFormatCenter.Alignment = System.Drawing.StringAlignment.Far
            rectPage.X = OffsetX + TextBox14.Location.X * PrintScaleWidthMultiplierOne
            rectPage.Y = OffsetY + TextBox14.Location.Y * PrintScaleHeightMultiplierOne
            If TextBox14.TextLength > 0 Then
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox14.Text), 2).ToString.Replace(Chr(36), ""), F10, Brushes.Black, rectPage, sFormatCenter)
            End If
            rectPage.X = OffsetX + TextBox15.Location.X * PrintScaleWidthMultiplierOne
            If TextBox15.TextLength > 0 Then
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox15.Text), 2).ToString.Replace(Chr(36), ""), F10, Brushes.Black, rectPage, sFormatCenter)
            End If
            ' Quarter amounts print on two rows, 90 units wide. TextBox29 and TextBox31 use
            ' TextBox29's row, and TextBox30 and TextBox32 use TextBox30's row.
            rectPage = New RectangleF(OffsetX, OffsetY, 90, 25)
            sFormatCenter.Alignment = System.Drawing.StringAlignment.Far
            rectPage.X = OffsetX + TextBox29.Location.X * PrintScaleWidthMultiplierOne
            rectPage.Y = OffsetY + TextBox29.Location.Y * PrintScaleHeightMultiplierOne
            If TextBox29.TextLength > 0 Then
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox29.Text), 2).ToString.Replace(Chr(36), ""), F10, Brushes.Black, rectPage, sFormatCenter)
            End If
            rectPage.X = OffsetX + TextBox31.Location.X * PrintScaleWidthMultiplierOne
            If TextBox31.TextLength > 0 Then
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox31.Text), 2).ToString.Replace(Chr(36), ""), F10, Brushes.Black, rectPage, sFormatCenter)
            End If
            rectPage.X = OffsetX + TextBox30.Location.X * PrintScaleWidthMultiplierOne
            rectPage.Y = OffsetY + TextBox30.Location.Y * PrintScaleHeightMultiplierOne
            If TextBox30.TextLength > 0 Then
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox30.Text), 2).ToString.Replace(Chr(36), ""), F10, Brushes.Black, rectPage, sFormatCenter)
            End If
            rectPage.X = OffsetX + TextBox32.Location.X * PrintScaleWidthMultiplierOne
            If TextBox32.TextLength > 0 Then
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox32.Text), 2).ToString.Replace(Chr(36), ""), F10, Brushes.Black, rectPage, sFormatCenter)
            End If
            rectPage.X = OffsetX + TextBox33.Location.X * PrintScaleWidthMultiplierOne
            rectPage.Y = OffsetY + TextBox33.Location.Y * PrintScaleHeightMultiplierOne
            If TextBox33.TextLength > 0 Then
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox33.Text), 2).ToString.Replace(Chr(36), ""), F10, Brushes.Black, rectPage, sFormatCenter)
            End If

        Finally
            ' Runs even when drawing stops early, so everything created above is still queued for
            ' disposal after the document is saved or cleared in ActPrint_Click.
            m_PrintResources.AddRange(New IDisposable() {ImageeR, sFormatCenter, F10, F11})
        End Try
    End Sub
    ''' <summary>
    ''' Enter sends a Tab keystroke, so Enter steps to the next control as Tab does. The Enter key
    ''' itself is not marked as handled.
    ''' </summary>
    Private Sub SC_WH_1606_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
End Class
