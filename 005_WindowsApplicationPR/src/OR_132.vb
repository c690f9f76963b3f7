' Fills a quarterly employee report form from the global year, quarter and state, and prints it as
' a PDF. On load, RetrieveInfomation works out the quarter's first and last day and fills the
' header text boxes. It then has OR_Form132_AddEmployeeSUIInfo load the employee rows and the
' quarter total into C1FlexGrid1, and computes the page count. PrintReport reads those text boxes
' and grid rows back, so the load must have run first. It places each value at its text box's
' on-screen position, scaled onto the PDF page, with twenty employee rows per page. The PDF is
' saved under the database path, opened through StartAndWaitProcess and then deleted.
Partial Friend Class OR_132
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    Private Sub OR_132_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The program-wide visual style is applied before the fields are filled.
        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveInfomation()
    End Sub
    Private Sub RetrieveInfomation()
        Dim l_strState As String = g_strState

        Dim l_hstbCompanyInfo As Hashtable
        l_hstbCompanyInfo = New Hashtable


        Dim l_strYear As String
        Dim l_strQuarter As String
        l_strYear = CStr(g_Year)
        l_strQuarter = CStr(g_Quarter)

        Dim l_dateFirstDay, l_dateLastDay As Date


        ' Quarter q starts in month 3q-2, so quarter 3 starts on July 1 of g_Year. A quarter
        ' outside 1 to 4 gives a month outside 1 to 12, and the DateTime constructor throws.
        l_dateFirstDay = New System.DateTime(CInt(Val(l_strYear)), CInt((3 * Val(l_strQuarter)) - 2), 1)
        Dim l_date1st As Date
        l_date1st = l_dateFirstDay
        ' This moves to the first day of the quarter's third month. Adding 2 keeps the month at 12
        ' or below because the start month is at most 10.
        l_date1st = New System.DateTime(l_date1st.Year, l_date1st.Month + 2, 1)
        ' One month on, less a day, is the quarter's last day, whether the month has 30 or 31
        ' days. Quarter 4 goes from December 1 to January 1 of the next year, then back to
        ' December 31.
        l_dateLastDay = l_date1st.AddMonths(1).AddDays(-1)


        ''Col. 1
        RetrieveCompanyInfomation(l_hstbCompanyInfo)
        ' The key is the Integer 1. A key that RetrieveCompanyInfomation did not add gives
        ' Nothing, which CStr turns into an empty string.
        TextBox1.Text = CStr(l_hstbCompanyInfo.Item(1))

        ''Col. 2
        TextBox2.Text = GetStateID(l_strState, PR_StateIDType._SUIID)

        ''Col. 3
        TextBox3.Text = l_strQuarter + "/" + Mid(l_strYear, 3, 2)

        ''Col 7 + Col. 8
        Dim l_smlTotalAmount As Decimal
        Dim l_intCount As Integer
        Dim l_decTotalAmount As Decimal
        l_smlTotalAmount = 0 : l_intCount = 0
        ' The Decimal handed to the grid helper starts at zero, and whatever it holds afterwards
        ' becomes the displayed quarter total.
        l_decTotalAmount = New Decimal(l_smlTotalAmount)

        ' The grid is filled with the employee rows for the quarter's date range. PrintReport
        ' later reads columns 1 to 5 of each row and sums column 5 as the amount.
        OR_Form132_AddEmployeeSUIInfo(C1FlexGrid1, l_decTotalAmount, l_dateFirstDay, l_dateLastDay)

        l_smlTotalAmount = l_decTotalAmount
        ' The rows are counted after the fill, so this is the number of employee rows that sets
        ' the page count below.
        l_intCount = C1FlexGrid1.Rows.Count

        ' On screen, TextBox4 and TextBox12 both show the quarter total. In print, TextBox4's
        ' place holds this total on every page, while TextBox12's place holds only that page's
        ' subtotal.
        TextBox4.Text = FormatNumber(l_smlTotalAmount, 2)

        ''Col. up right
        TextBox5.Text = "1"
        ' The page count is the row count divided by 20, rounded up. 45 rows give 3, 40 give 2,
        ' and no rows give 1, the one page that is still printed.
        TextBox6.Text = CStr(IIf(l_intCount Mod 20 = 0 AndAlso l_intCount > 0, l_intCount / 20, Int(l_intCount / 20) + 1))

        ''Col 7 + Col. 8
        TextBox12.Text = FormatNumber(l_smlTotalAmount, 2)
    End Sub

    Private Sub ActPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub
    Private Sub PrintReport()
        Dim PRTitle_Font = New Font(My.Resources.DecodedString(1321948), 11)
        Dim PRNormal_Font = New Font(My.Resources.DecodedString(1321974), 9)

        C1PdfDocument1.Clear()

        Dim l_strPRFile As String
        ' The path is the database path, the company ID and two resource strings. The Finally
        ' block deletes whatever file exists at this path.
        l_strPRFile = g_strDatabasePath + g_strMyCompanyID + My.Resources.DecodedString(1322000)
        l_strPRFile = l_strPRFile + My.Resources.DecodedString(1322006)

        Dim l_intCurrentLocationX, l_intCurrentLocationY As Integer
        l_intCurrentLocationX = 0 : l_intCurrentLocationY = 0

        ' Form coordinates are scaled onto the PDF page by these factors. A text box at X 400, Y
        ' 100 prints at 290, 70.
        Dim l_sngAdjustX As Single = 0.725
        Dim l_sngAdjustY As Single = 0.7

        Dim l_rtRect As New RectangleF : l_rtRect = C1PdfDocument1.PageRectangle
        Dim l_strPrintContent As String
        Dim l_rightSF As New StringFormat

        Try
            l_rightSF.LineAlignment = StringAlignment.Center
            l_rightSF.Alignment = StringAlignment.Near

            ' Left-aligned header text gets a box 1000 units wide, so it runs rightward from the
            ' scaled position.
            l_rtRect = New RectangleF(l_intCurrentLocationX, l_intCurrentLocationY, 1000, 25)

            l_rtRect.Y = l_intCurrentLocationY + (TextBox1.Location.Y * l_sngAdjustY)
            l_rtRect.X = l_intCurrentLocationX + (TextBox1.Location.X * l_sngAdjustX)
            C1PdfDocument1.DrawString(TextBox1.Text, PRTitle_Font, Brushes.Black, l_rtRect, l_rightSF)

            l_rtRect.X = l_intCurrentLocationX + (TextBox2.Location.X * l_sngAdjustX)
            l_rtRect.Y = l_intCurrentLocationY + (TextBox2.Location.Y * l_sngAdjustY)
            C1PdfDocument1.DrawString(TextBox2.Text, PRTitle_Font, Brushes.Black, l_rtRect, l_rightSF)

            l_rtRect.X = l_intCurrentLocationX + (TextBox3.Location.X * l_sngAdjustX)
            C1PdfDocument1.DrawString(TextBox3.Text, PRTitle_Font, Brushes.Black, l_rtRect, l_rightSF)

            ' Amounts are right-aligned in a narrow box, so a number ends 120 units right of its
            ' text box's scaled X instead of starting there.
            l_rtRect = New RectangleF(l_intCurrentLocationX, l_intCurrentLocationY, 120, 25)
            l_rightSF.Alignment = StringAlignment.Far

            l_rtRect.X = l_intCurrentLocationX + (TextBox4.Location.X * l_sngAdjustX)
            l_rtRect.Y = l_intCurrentLocationY + (TextBox4.Location.Y * l_sngAdjustY)
            ' The text box is parsed back to a number before formatting. Text that is not a number
            ' makes Double.Parse throw into the Catch.
            l_strPrintContent = FormatNumber(Double.Parse(TextBox4.Text), 2)
            ' Every occurrence of a resource string is removed from the formatted amount, and each
            ' printed amount goes through the same step.
            l_strPrintContent = l_strPrintContent.ToString.Replace(My.Resources.DecodedString(1322030), "")
            C1PdfDocument1.DrawString(l_strPrintContent, PRTitle_Font, Brushes.Black, l_rtRect, l_rightSF)

            ' l_sngTotal is the current page's subtotal, l_intDisplayIndex is the row slot on the
            ' page (0 to 19), and l_intPosition is the page number.
            Dim l_sngTotal As Decimal = 0
            Dim l_intDisplayIndex As Integer = 0
            Dim l_intPosition As Integer = 1
            Dim l_intRowGap As Integer = 24
            Dim l_intTotalPage As Integer = 1

            ' With no rows the loop is skipped, and the single page is finished below with page 1
            ' and a subtotal of 0.
            If C1FlexGrid1.Rows.Count > 0 Then
                For l_icouner As Integer = 0 To C1FlexGrid1.Rows.Count - 1
                    ' The break is checked before a row is drawn, so a page is added only when a
                    ' 21st row exists. Forty rows give exactly two pages, and 45 give pages of 20,
                    ' 20 and 5, which matches TextBox6.
                    If l_intDisplayIndex = 20 Then

                        l_rtRect = New RectangleF(l_intCurrentLocationX, l_intCurrentLocationY, 1000, 25)
                        l_rightSF.LineAlignment = StringAlignment.Center
                        l_rightSF.Alignment = StringAlignment.Near

                        l_rtRect.X = l_intCurrentLocationX + (TextBox5.Location.X * l_sngAdjustX)
                        l_rtRect.Y = l_intCurrentLocationY + (TextBox5.Location.Y * l_sngAdjustY)
                        ' This is the footer of the finished page: its number, the total page
                        ' count from TextBox6, and its own subtotal.
                        C1PdfDocument1.DrawString(CStr(l_intPosition), PRTitle_Font, Brushes.Black, l_rtRect, l_rightSF)

                        l_rtRect.X = l_intCurrentLocationX + (TextBox6.Location.X * l_sngAdjustX)
                        C1PdfDocument1.DrawString(TextBox6.Text, PRTitle_Font, Brushes.Black, l_rtRect, l_rightSF)


                        l_rtRect = New RectangleF(l_intCurrentLocationX, l_intCurrentLocationY, 80, 25)
                        l_rightSF.Alignment = StringAlignment.Far

                        l_rtRect.Y = l_intCurrentLocationY + (TextBox12.Location.Y * l_sngAdjustY)
                        l_rtRect.X = l_intCurrentLocationX + (TextBox12.Location.X * l_sngAdjustX)
                        l_strPrintContent = FormatNumber(l_sngTotal, 2)
                        l_strPrintContent = l_strPrintContent.ToString.Replace(My.Resources.DecodedString(1322036), "")
                        C1PdfDocument1.DrawString(l_strPrintContent, PRTitle_Font, Brushes.Black, l_rtRect, l_rightSF)

                        ' The page number goes up before NewPage, so the next footer carries the
                        ' new page's number.
                        l_intPosition = l_intPosition + 1
                        '' *********************** NEW PAGE
                        C1PdfDocument1.NewPage()

                        ''Col. 1
                        l_rtRect = New RectangleF(l_intCurrentLocationX, l_intCurrentLocationY, 1000, 25)
                        l_rightSF.Alignment = StringAlignment.Near
                        l_rtRect.Y = l_intCurrentLocationY + (TextBox1.Location.Y * l_sngAdjustY)
                        l_rtRect.X = l_intCurrentLocationX + (TextBox1.Location.X * l_sngAdjustX)
                        ' Each new page repeats the company, state ID, quarter and quarter-total
                        ' header.
                        C1PdfDocument1.DrawString(TextBox1.Text, PRTitle_Font, Brushes.Black, l_rtRect, l_rightSF)

                        ''Col. 2
                        l_rtRect.X = l_intCurrentLocationX + (TextBox2.Location.X * l_sngAdjustX)
                        l_rtRect.Y = l_intCurrentLocationY + (TextBox2.Location.Y * l_sngAdjustY)
                        C1PdfDocument1.DrawString(TextBox2.Text, PRTitle_Font, Brushes.Black, l_rtRect, l_rightSF)

                        ''Col. 3
                        l_rtRect.X = l_intCurrentLocationX + (TextBox3.Location.X * l_sngAdjustX)
                        C1PdfDocument1.DrawString(TextBox3.Text, PRTitle_Font, Brushes.Black, l_rtRect, l_rightSF)

                        l_rtRect = New RectangleF(l_intCurrentLocationX, l_intCurrentLocationY, 80, 25)
                        l_rightSF.Alignment = StringAlignment.Far
                        l_rtRect.X = l_intCurrentLocationX + (TextBox4.Location.X * l_sngAdjustX)
                        l_rtRect.Y = l_intCurrentLocationY + (TextBox4.Location.Y * l_sngAdjustY)
                        l_strPrintContent = FormatNumber(Double.Parse(TextBox4.Text), 2)
                        l_strPrintContent = l_strPrintContent.ToString.Replace(My.Resources.DecodedString(1322042), "")
                        C1PdfDocument1.DrawString(l_strPrintContent, PRTitle_Font, Brushes.Black, l_rtRect, l_rightSF)

                        ' Resetting both puts the next row in the top slot and makes the next
                        ' footer count only the new page's amounts.
                        l_intDisplayIndex = 0
                        l_sngTotal = 0
                    End If

                    l_rtRect = New RectangleF(l_intCurrentLocationX, l_intCurrentLocationY, 1000, 25)
                    l_rightSF.LineAlignment = StringAlignment.Center
                    l_rightSF.Alignment = StringAlignment.Near

                    ' Rows sit 24 units apart below TextBox7's scaled Y, so slot 19 is 456 units
                    ' below slot 0.
                    l_rtRect.Y = l_intCurrentLocationY + (TextBox7.Location.Y * l_sngAdjustY) + l_intRowGap * l_intDisplayIndex
                    l_rtRect.X = l_intCurrentLocationX + (TextBox7.Location.X * l_sngAdjustX)
                    ' Columns 2 to 4 are drawn as text. An empty cell makes ToString throw, which
                    ' lands in the Catch, and no PDF is opened. Column 1 is empty for an employee
                    ' with no SSN.
                    C1PdfDocument1.DrawString(C1FlexGrid1.Item(l_icouner, 1) & "", PRTitle_Font, Brushes.Black, l_rtRect, l_rightSF)

                    l_rtRect.X = l_intCurrentLocationX + (TextBox8.Location.X * l_sngAdjustX)
                    C1PdfDocument1.DrawString(C1FlexGrid1.Item(l_icouner, 2).ToString, PRTitle_Font, Brushes.Black, l_rtRect, l_rightSF)

                    l_rtRect.X = l_intCurrentLocationX + (TextBox9.Location.X * l_sngAdjustX)
                    C1PdfDocument1.DrawString(C1FlexGrid1.Item(l_icouner, 3).ToString, PRTitle_Font, Brushes.Black, l_rtRect, l_rightSF)

                    l_rtRect.X = l_intCurrentLocationX + (TextBox10.Location.X * l_sngAdjustX)
                    C1PdfDocument1.DrawString(C1FlexGrid1.Item(l_icouner, 4).ToString, PRTitle_Font, Brushes.Black, l_rtRect, l_rightSF)


                    l_rtRect = New RectangleF(l_intCurrentLocationX, l_intCurrentLocationY, 80, 25)
                    l_rightSF.Alignment = StringAlignment.Far
                    l_rtRect.Y = l_intCurrentLocationY + (TextBox11.Location.Y * l_sngAdjustY) + l_intRowGap * l_intDisplayIndex
                    l_rtRect.X = l_intCurrentLocationX + (TextBox11.Location.X * l_sngAdjustX)
                    ' Column 5 holds the row's amount, which FormatNumber renders with two
                    ' decimals.
                    l_strPrintContent = FormatNumber(C1FlexGrid1.Item(l_icouner, 5), 2)
                    l_strPrintContent = l_strPrintContent.ToString.Replace(My.Resources.DecodedString(1322048), "")
                    C1PdfDocument1.DrawString(l_strPrintContent, PRTitle_Font, Brushes.Black, l_rtRect, l_rightSF)


                    ' Each drawn amount is added to the page subtotal, and CDec keeps the sum a
                    ' Decimal.
                    l_sngTotal = CDec(l_sngTotal + C1FlexGrid1.Item(l_icouner, 5))

                    l_intDisplayIndex = l_intDisplayIndex + 1
                Next
            End If

            ' The last page's footer is drawn here because the loop draws a footer only when it
            ' starts another page.
            l_rtRect = New RectangleF(l_intCurrentLocationX, l_intCurrentLocationY, 1000, 25)
            l_rightSF.LineAlignment = StringAlignment.Center
            l_rightSF.Alignment = StringAlignment.Near

            l_rtRect.X = l_intCurrentLocationX + (TextBox5.Location.X * l_sngAdjustX)
            l_rtRect.Y = l_intCurrentLocationY + (TextBox5.Location.Y * l_sngAdjustY)
            C1PdfDocument1.DrawString(l_intPosition.ToString, PRTitle_Font, Brushes.Black, l_rtRect, l_rightSF)

            l_rtRect.X = l_intCurrentLocationX + (TextBox6.Location.X * l_sngAdjustX)
            C1PdfDocument1.DrawString(TextBox6.Text, PRTitle_Font, Brushes.Black, l_rtRect, l_rightSF)


            l_rtRect = New RectangleF(l_intCurrentLocationX, l_intCurrentLocationY, 80, 25)
            l_rightSF.Alignment = StringAlignment.Far

            l_rtRect.Y = l_intCurrentLocationY + (TextBox12.Location.Y * l_sngAdjustY)
            l_rtRect.X = l_intCurrentLocationX + (TextBox12.Location.X * l_sngAdjustX)
            l_strPrintContent = FormatNumber(l_sngTotal, 2)
            l_strPrintContent = l_strPrintContent.ToString.Replace(My.Resources.DecodedString(1322054), "")
            C1PdfDocument1.DrawString(l_strPrintContent, PRTitle_Font, Brushes.Black, l_rtRect, l_rightSF)

            ' The file is saved only if every draw succeeded. Any exception skips both the save
            ' and the viewer.
            C1PdfDocument1.Save(l_strPRFile)

            ' The Finally block, and with it the deletion, runs only after this call returns.
            StartAndWaitProcess(l_strPRFile)
        Catch l_Err As System.Exception
            ' A failure is shown as a resource-string prefix plus the exception message, with
            ' g_MSGText as the caption.
            MsgBox(My.Resources.DecodedString(1322060) & l_Err.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' This runs on success and on failure, so the PDF does not stay on disk after
            ' printing. If Save never ran, only a file already at that path is removed.
            If System.IO.File.Exists(l_strPRFile) Then
                My.Computer.FileSystem.DeleteFile(l_strPRFile)
            End If
        End Try
    End Sub
End Class
