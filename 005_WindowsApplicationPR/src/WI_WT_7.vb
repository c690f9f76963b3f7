' Fills a state tax form from company data, state W2 totals and quarterly state withholding
' deductions, then renders those values as a PDF over a background image. On load,
' RetrieveInfomation reads the shared globals for state and year, calls helpers defined elsewhere
' and writes the results into text boxes the user can still edit. Printing reads the text boxes
' and check boxes back and maps each control's form position onto the PDF page with fixed scale
' factors, so the form layout doubles as the print layout. The PDF is saved to a temporary path,
' handed to StartAndWaitProcess and deleted afterwards.
Imports C1.Win.C1Input
Imports C1.C1Pdf
Imports C1.Win.C1Ribbon
Imports System.Drawing.Drawing2D
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1List
Imports System.Drawing.Printing
Imports System.IO
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.OleDb
Imports System.Data.SqlClient
Friend Class WI_WT_7
    Inherits C1RibbonForm
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    Private Sub WI_WT_7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveInfomation()
    End Sub
    Private Sub RetrieveInfomation()

        Dim strState As String = g_strState
        Dim strYear As String = g_Year
        Dim strQuarter As String = g_Quarter

        Dim dtFrom As Date
        Dim dtTo As Date

        ' Val turns the year string into a number; a string without leading digits gives 0, and
        ' the Date constructor then throws, which nothing in this load path catches.
        dtFrom = New Date(Val(strYear), 1, 1)
        dtTo = New Date(dtFrom.Year, 12, 31)

        ' January 31 of the report year moved forward one year, that is, January 31 of the
        ' following year, which TextBox25 shows in the short date format.
        Dim dtCurrentMonth As Date = New Date(dtFrom.Year, 1, 31)
        Dim dtNextMonth As Date = dtCurrentMonth.AddYears(1)
        Dim hstCompany As Hashtable = New Hashtable
        ' Only integer keys 0 to 3 and 5 to 7 are read after this call, so key 4 never reaches the
        ' form; a missing key yields Nothing, which leaves that text box empty.
        RetrieveCompanyInfomation(hstCompany)
        TextBox10.Text = hstCompany.Item(0)
        TextBox2.Text = hstCompany.Item(1)
        TextBox3.Text = hstCompany.Item(2)
        TextBox4.Text = hstCompany.Item(3)
        TextBox5.Text = hstCompany.Item(5)
        TextBox6.Text = hstCompany.Item(6)
        TextBox7.Text = hstCompany.Item(7)
        TextBox8.Text = GetStateID(g_strState, PR_StateIDType._SWTID)
        TextBox25.Text = Format(dtNextMonth, gc_strFormat_ShortDate2)

        Dim intNumber As Integer = 0
        Dim decOverUnderTax As Decimal = 0
        Dim decTotalWages As Decimal = 0
        ' The three locals are read afterwards as results: the count fills TextBox11 and TextBox14
        ' and total wages fill TextBox15, while the over/under amount is not shown anywhere.
        Call RetrieveStateW2Information(intNumber, decOverUnderTax, decTotalWages, g_Year, g_strState)
        TextBox11.Text = intNumber.ToString
        TextBox14.Text = TextBox11.Text
        TextBox15.Text = FormatNumber(decTotalWages, 2)

        Dim decSubTotal As Decimal = 0
        Dim decTotal As Decimal = 0
        ' Index 1 to 4 selects the quarters, whose first months are 3*Index-2, giving 1, 4, 7 and
        ' 10.
        For Index As Integer = 1 To 4
            dtFrom = New Date(Val(strYear), 3 * Index - 2, 1)
            ' The end date is built as the first of the quarter's last month, plus one month,
            ' minus one day, which yields that month's last day whatever its length. For Index 4:
            ' December 1, then January 1 of the next year, then December 31; AddMonths handles the
            ' year rollover that New Date with month 13 would reject.
            dtTo = New Date(dtFrom.Year, dtFrom.Month + 2, 1)
            dtNextMonth = dtTo.AddMonths(1)
            dtTo = dtNextMonth.AddDays(-1)
            decSubTotal = GetStateDeductionAmountExept1099ForAllEmployees(dtFrom, dtTo, strState, PR_DeductionDefault._StateWT)
            Select Case Index
                Case 1
                    TextBox16.Text = FormatNumber(decSubTotal, 2)
                Case 2
                    TextBox17.Text = FormatNumber(decSubTotal, 2)
                Case 3
                    TextBox18.Text = FormatNumber(decSubTotal, 2)
                Case 4
                    TextBox19.Text = FormatNumber(decSubTotal, 2)
            End Select
            ' The total adds the unrounded subtotals, so it can differ by a cent from the sum of
            ' the four values FormatNumber displays.
            decTotal = decTotal + decSubTotal
        Next

        ' TextBox21 and TextBox23 copy this total and TextBox22 starts at zero; none of them is
        ' recomputed if the user later edits a quarter.
        TextBox20.Text = FormatNumber(decTotal, 2)
        TextBox21.Text = TextBox20.Text
        TextBox22.Text = "0.00"
        TextBox23.Text = TextBox20.Text
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub

    Private Sub PrintReport()
        Dim fontTitle As Font = New Font("Arial", 12)
        Dim fontHead As Font = New Font("Arial", 24, FontStyle.Bold)

        ' Clear discards content from any earlier print, so each click builds the page from
        ' scratch.
        C1PictureBox1.Focus()
        C1PdfDocument1.Clear()

        Dim strTempFile As String = g_strDatabasePath & g_strMyCompanyID & " Temp.pdf"
        Dim strPDFFile As String = strTempFile & ".pdf"
        Dim intPosX As Integer = 0
        Dim intPosY As Integer = 0

        ' Form coordinates are scaled into page coordinates: a control at (400, 200) prints at
        ' (292, 143).
        Dim XCoefficientNumber As Single = 0.73
        Dim YCoefficientNumber As Single = 0.715

        Dim rcBound As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As StringFormat
        Dim imgPrintImage As Image = Nothing
        Try
            ' 이 부분에 출력하고자 하는 이미지의 위치를 지정해줍니다
            Dim rect As Rectangle = C1PictureBox1.Bounds '' 화면에 디스플레이되는 범위를 구함.
            ' When the picture box has been scrolled above the panel's top, the panel is scrolled
            ' back to the origin before any control location is read.
            If rect.Location.Y < 0 Then
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            imgPrintImage = My.Resources.WT_7
            ' The background image is stretched over the whole page and drawn first, so every
            ' string below lands on top of it.
            C1PdfDocument1.DrawImage(imgPrintImage, C1PdfDocument1.PageRectangle)
            sf = New StringFormat()
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' Left-aligned fields use a box 1000 wide and 25 high that starts at the control's
            ' scaled position; centered LineAlignment places the text midway down those 25 units.
            rcBound = New RectangleF(intPosX, intPosY, 1000, 25)
            rcBound.X = intPosX + TextBox1.Location.X * XCoefficientNumber
            rcBound.Y = intPosY + TextBox1.Location.Y * YCoefficientNumber
            C1PdfDocument1.DrawString(TextBox1.Text, fontHead, Brushes.Black, rcBound, sf)

            rcBound.X = intPosX + TextBox2.Location.X * XCoefficientNumber
            rcBound.Y = intPosY + TextBox2.Location.Y * YCoefficientNumber
            C1PdfDocument1.DrawString(TextBox2.Text, fontTitle, Brushes.Black, rcBound, sf)
            ' X is kept from TextBox2, so TextBox3 and TextBox4 print in its column whatever their
            ' own X.
            rcBound.Y = intPosY + TextBox3.Location.Y * YCoefficientNumber
            C1PdfDocument1.DrawString(TextBox3.Text, fontTitle, Brushes.Black, rcBound, sf)
            rcBound.Y = intPosY + TextBox4.Location.Y * YCoefficientNumber
            C1PdfDocument1.DrawString(TextBox4.Text, fontTitle, Brushes.Black, rcBound, sf)
            rcBound.X = intPosX + TextBox5.Location.X * XCoefficientNumber
            rcBound.Y = intPosY + TextBox5.Location.Y * YCoefficientNumber
            C1PdfDocument1.DrawString(TextBox5.Text, fontTitle, Brushes.Black, rcBound, sf)
            rcBound.X = intPosX + TextBox6.Location.X * XCoefficientNumber
            ' Y is kept from TextBox5, so TextBox6 and TextBox7 print on its line.
            C1PdfDocument1.DrawString(TextBox6.Text, fontTitle, Brushes.Black, rcBound, sf)
            rcBound.X = intPosX + TextBox7.Location.X * XCoefficientNumber
            C1PdfDocument1.DrawString(TextBox7.Text, fontTitle, Brushes.Black, rcBound, sf)
            rcBound.X = intPosX + TextBox8.Location.X * XCoefficientNumber
            rcBound.Y = intPosY + TextBox8.Location.Y * YCoefficientNumber
            C1PdfDocument1.DrawString(TextBox8.Text, fontTitle, Brushes.Black, rcBound, sf)
            If CheckBox1.Checked = True Then
                rcBound.X = intPosX + CheckBox1.Location.X * XCoefficientNumber
                ' Each checked box prints an "X" 10 units above its scaled position; unchecked
                ' boxes print nothing.
                rcBound.Y = intPosY + CheckBox1.Location.Y * YCoefficientNumber - 10
                C1PdfDocument1.DrawString("X", fontTitle, Brushes.Black, rcBound, sf)
            End If
            If CheckBox2.Checked = True Then
                rcBound.X = intPosX + CheckBox2.Location.X * XCoefficientNumber
                rcBound.Y = intPosY + CheckBox2.Location.Y * YCoefficientNumber - 10
                C1PdfDocument1.DrawString("X", fontTitle, Brushes.Black, rcBound, sf)
            End If
            If CheckBox3.Checked = True Then
                rcBound.X = intPosX + CheckBox3.Location.X * XCoefficientNumber
                rcBound.Y = intPosY + CheckBox3.Location.Y * YCoefficientNumber - 10
                C1PdfDocument1.DrawString("X", fontTitle, Brushes.Black, rcBound, sf)
            End If
            rcBound.X = intPosX + TextBox25.Location.X * XCoefficientNumber
            rcBound.Y = intPosY + TextBox25.Location.Y * YCoefficientNumber
            C1PdfDocument1.DrawString(TextBox25.Text, fontTitle, Brushes.Black, rcBound, sf)
            rcBound.X = intPosX + TextBox9.Location.X * XCoefficientNumber
            rcBound.Y = intPosY + TextBox9.Location.Y * YCoefficientNumber
            C1PdfDocument1.DrawString(TextBox9.Text, fontTitle, Brushes.Black, rcBound, sf)
            rcBound.X = intPosX + TextBox10.Location.X * XCoefficientNumber
            rcBound.Y = intPosY + TextBox10.Location.Y * YCoefficientNumber
            C1PdfDocument1.DrawString(TextBox10.Text, fontTitle, Brushes.Black, rcBound, sf)
            rcBound.X = intPosX + TextBox11.Location.X * XCoefficientNumber
            rcBound.Y = intPosY + TextBox11.Location.Y * YCoefficientNumber
            C1PdfDocument1.DrawString(TextBox11.Text, fontTitle, Brushes.Black, rcBound, sf)

            ' X is kept from TextBox11, so TextBox12 to TextBox14 follow its column; moving them
            ' sideways on the form does not move them in print.
            rcBound.Y = intPosY + TextBox12.Location.Y * YCoefficientNumber
            C1PdfDocument1.DrawString(TextBox12.Text, fontTitle, Brushes.Black, rcBound, sf)
            rcBound.Y = intPosY + TextBox13.Location.Y * YCoefficientNumber
            C1PdfDocument1.DrawString(TextBox13.Text, fontTitle, Brushes.Black, rcBound, sf)
            rcBound.Y = intPosY + TextBox14.Location.Y * YCoefficientNumber
            C1PdfDocument1.DrawString(TextBox14.Text, fontTitle, Brushes.Black, rcBound, sf)
            ' Amounts switch to a box 100 wide with far alignment, so each number ends 100 units
            ' right of TextBox15's scaled X. TextBox16 to TextBox24 reuse that X and take only
            ' their own Y.
            rcBound = New RectangleF(intPosX, intPosY, 100, 25)
            sf.Alignment = StringAlignment.Far
            rcBound.X = intPosX + TextBox15.Location.X * XCoefficientNumber
            rcBound.Y = intPosY + TextBox15.Location.Y * YCoefficientNumber
            C1PdfDocument1.DrawString(TextBox15.Text, fontTitle, Brushes.Black, rcBound, sf)
            rcBound.Y = intPosY + TextBox16.Location.Y * YCoefficientNumber
            C1PdfDocument1.DrawString(TextBox16.Text, fontTitle, Brushes.Black, rcBound, sf)
            rcBound.Y = intPosY + TextBox17.Location.Y * YCoefficientNumber
            C1PdfDocument1.DrawString(TextBox17.Text, fontTitle, Brushes.Black, rcBound, sf)
            rcBound.Y = intPosY + TextBox18.Location.Y * YCoefficientNumber
            C1PdfDocument1.DrawString(TextBox18.Text, fontTitle, Brushes.Black, rcBound, sf)
            rcBound.Y = intPosY + TextBox19.Location.Y * YCoefficientNumber
            C1PdfDocument1.DrawString(TextBox19.Text, fontTitle, Brushes.Black, rcBound, sf)
            rcBound.Y = intPosY + TextBox20.Location.Y * YCoefficientNumber
            C1PdfDocument1.DrawString(TextBox20.Text, fontTitle, Brushes.Black, rcBound, sf)
            rcBound.Y = intPosY + TextBox21.Location.Y * YCoefficientNumber
            C1PdfDocument1.DrawString(TextBox21.Text, fontTitle, Brushes.Black, rcBound, sf)
            rcBound.Y = intPosY + TextBox22.Location.Y * YCoefficientNumber
            C1PdfDocument1.DrawString(TextBox22.Text, fontTitle, Brushes.Black, rcBound, sf)
            rcBound.Y = intPosY + TextBox23.Location.Y * YCoefficientNumber
            C1PdfDocument1.DrawString(TextBox23.Text, fontTitle, Brushes.Black, rcBound, sf)
            rcBound.Y = intPosY + TextBox24.Location.Y * YCoefficientNumber
            C1PdfDocument1.DrawString(TextBox24.Text, fontTitle, Brushes.Black, rcBound, sf)

            ' The PDF is written to the temporary path before the external step opens it.
            C1PdfDocument1.Save(strPDFFile)
            StartAndWaitProcess(strPDFFile)

        Catch EX As Exception
            MsgBox("Error:" & EX.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs after success or failure, so the temporary PDF outlives this method only if
            ' deletion itself fails; fonts and the resource image are released here as well.
            If IO.File.Exists(strPDFFile) = True Then
                My.Computer.FileSystem.DeleteFile(strPDFFile)
            End If
            If imgPrintImage IsNot Nothing Then imgPrintImage.Dispose()
            fontTitle.Dispose()
            fontHead.Dispose()
        End Try
    End Sub
End Class
