' Fills a quarterly state unemployment (SUI) contribution form on screen and then prints it as a
' PDF over scanned form images. On load, the state rate is read first and then company, date,
' employee-count, wage and preparer data go into the text boxes. The contribution amount depends
' on the rate text box, so the rate must be filled before the wage figures. PrintReport draws each
' text box value at either a fixed page coordinate or the box's on-screen Location scaled to PDF
' points. Rows from two grids go onto the first page and onto one or more continuation pages, and
' the temporary PDF file is deleted afterwards whether or not drawing succeeded.
Imports C1.C1Report
Imports C1.C1Pdf
Imports System.IO
Imports C1.Util.Localization
Imports C1.Win.C1List
Partial Friend Class AZ_UC018_23

    ''' <summary>
    ''' Closes the form without printing or saving anything.
    ''' </summary>
    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The order matters: RetrieveStateTaxesInformation fills TextBox17 with the rate fraction that
    ''' RetrieveInfomation multiplies by taxable wages, so swapping these calls would parse an empty
    ''' TextBox17.
    ''' </summary>
    Private Sub AZ_UC018_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        Call RetrieveStateTaxesInformation()

        Call RetrieveInfomation()

    End Sub
    ''' <summary>
    ''' Every value is derived from the global year, quarter and state. Later text boxes are
    ''' computed by parsing earlier ones, so the assignment order below must be kept.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim strStateID As String = g_strState
        '-retrieve company info
        Dim htbCompany As New Hashtable
        '-0. Name of Employer
        '-1. Address 
        '-2. City
        '-3. State
        '-4. ZIP
        '-5. BASIC / STANDARD FEIN (First 9 digits)
        '-6. BASIC / STANDARD FEIN (Suffixed digits)
        '-7. State Experience Rate Acct. No.
        Dim strY As String = g_Year
        Dim strQ As String = g_Quarter
        ' First day of the quarter, using month 3*Q-2: quarter 2 gives month 4, so April 1;
        ' quarter 4 gives October 1.
        Dim dtmFThisQuarter As Date = New Date(CInt(Val(strY)), 3 * CDbl(Val(strQ)) - 2, 1)
        ' Last day of the quarter: the first of the quarter's third month, plus one month, minus
        ' one day. For quarter 2, June 1 becomes July 1 and then June 30.
        Dim dTMendOfQuarter As Date = New Date(dtmFThisQuarter.Year, dtmFThisQuarter.Month + 2, 1).AddMonths(1).AddDays(-1)
        ' The same construction with two months added gives the last day of the month after the
        ' quarter: for quarter 2, June 1 becomes August 1 and then July 31. AddMonths carries into
        ' the next year for quarter 4.
        Dim dtmTThisQuarter As Date = New Date(dtmFThisQuarter.Year, dtmFThisQuarter.Month + 2, 1).AddMonths(2).AddDays(-1)

        ' The company hashtable is filled by key 0 to 7 in the order listed above, and the boxes
        ' below read those integer keys.
        Module_RetrieveInfomation.RetrieveCompanyInfomation(htbCompany)
        TextBox1.Text = GetStateID(strStateID, PR_StateIDType._SUIID)
        TextBox2.Text = dTMendOfQuarter.ToShortDateString
        TextBox3.Text = dtmTThisQuarter.ToShortDateString
        TextBox4.Text = htbCompany(0)    '-0. Name of Employer
        TextBox5.Text = htbCompany(1)    '-1. Address 
        TextBox6.Text = htbCompany(2)    '-2. City
        TextBox7.Text = htbCompany(3)    '-3. State
        TextBox8.Text = htbCompany(4)    '-4. ZIP
        ' The three identifier parts (keys 5, 6 and 7) are joined with dashes into a single box.
        TextBox9.Text = htbCompany(5) & "-" & htbCompany(6) & "-" & htbCompany(7)

        ' The SUI ID and quarter-end date are copied into the header boxes that PrintReport
        ' repeats on every continuation page.
        TextBox34.Text = TextBox1.Text
        TextBox35.Text = TextBox2.Text

        '****Number of employees
        Dim sngUnCoverage As Single = Convert.ToSingle(GetStateSetupInfo(g_Year, strStateID, 2))
        ' The state setup value read above is converted to Decimal later and passed to the
        ' taxable-wage query. Each of the three months is counted separately with its own start
        ' and end date.
        Dim dThisMonth As Date
        Dim dEndOfMonth As Date
        dThisMonth = dtmFThisQuarter
        ' End of the first month: the first of the next month minus one day. The quarter's first
        ' month is at most 10, so month+1 never goes past 12.
        dEndOfMonth = New Date(dtmFThisQuarter.Year, dtmFThisQuarter.Month + 1, 1).AddDays(-1)

        TextBox11.Text = GetNumberOfEmployeesSubjecttoSUIForState(dThisMonth, dEndOfMonth, strStateID, 0)
        TextBox10.Text = dThisMonth.ToString("MMMM")
        ' The second month runs from the first of month+1 to the day before month+2 begins. For
        ' quarter 1 that is February 1 to the last day of February.
        dEndOfMonth = New Date(dtmFThisQuarter.Year, dtmFThisQuarter.Month + 2, 1).AddDays(-1)
        dThisMonth = New Date(dtmFThisQuarter.Year, dtmFThisQuarter.Month + 1, 1)
        TextBox13.Text = GetNumberOfEmployeesSubjecttoSUIForState(dThisMonth, dEndOfMonth, strStateID, 0)
        TextBox12.Text = dThisMonth.ToString("MMMM")
        ' The third month runs from the first of month+2 to the quarter end computed earlier.
        dThisMonth = New Date(dtmFThisQuarter.Year, dtmFThisQuarter.Month + 2, 1)
        dEndOfMonth = dTMendOfQuarter
        TextBox15.Text = GetNumberOfEmployeesSubjecttoSUIForState(dThisMonth, dEndOfMonth, strStateID, 0)
        TextBox14.Text = dThisMonth.ToString("MMMM")
        '1.
        TextBox18.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(dtmFThisQuarter, dTMendOfQuarter, strStateID), 2) '-SUI subject wage this quarter
        '2. 
        TextBox20.Text = FormatNumber(GetStateTaxableWagesForSUI(dtmFThisQuarter, dTMendOfQuarter, strStateID, CDec(sngUnCoverage), Nothing), 2)
        ' Excess wages are subject wages minus taxable wages, parsed back from the formatted text.
        ' For example, 50,000.00 - 30,000.00 = 20,000.00.
        TextBox19.Text = FormatNumber(Double.Parse(TextBox18.Text) - Double.Parse(TextBox20.Text), 2) '-Taxable excess wages paid
        ' The contribution is taxable wages times the four-decimal rate in TextBox17. For example,
        ' 30,000.00 * 0.0270 = 810.00.
        TextBox21.Text = FormatNumber(Double.Parse(TextBox20.Text) * Double.Parse(TextBox17.Text), 2) '-Contributions Amount
        TextBox22.Text = "0.00"
        TextBox23.Text = "0.00"
        ' With the adjustment boxes fixed at zero, the amount paid equals the contribution amount.
        TextBox25.Text = FormatNumber(Double.Parse(Me.TextBox21.Text), 2) '-CONTRIBUTIONS PAID
        TextBox26.Text = "0.00"
        ' The amount due is shown only when the amount paid is above 9.99. Otherwise it is left
        ' blank, and PrintReport skips drawing it.
        TextBox27.Text = IIf(Double.Parse(Me.TextBox25.Text) > 9.99, Me.TextBox25.Text, "")


        ''-fill employee info

        AddEmployeeSUIInfo()


        ' Preparer data is read by keys 13, 14 and 16, and the preparation date is today's date.
        Dim htbPreparer As New Hashtable
        Call RetrievePreparerInformation(htbPreparer)
        TextBox30.Text = htbPreparer(13)
        TextBox32.Text = htbPreparer(14)
        TextBox33.Text = htbPreparer(16)
        TextBox31.Text = Today.ToShortDateString

    End Sub
    ''' <summary>
    ''' Stores the state rate in two forms: as a percentage for display and as a fraction for the
    ''' contribution calculation. For example, a rate of 3.4 shows "3.40%" and "0.0340".
    ''' </summary>
    Private Sub RetrieveStateTaxesInformation()
        '-state tax
        Dim sngStateTax As Single = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 1), 2)
        TextBox16.Text = FormatNumber(sngStateTax, 2) & "%"
        TextBox17.Text = FormatNumber(sngStateTax / 100, 4)
    End Sub
    Private Sub ActPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Call PrintReport()
    End Sub
    ''' <summary>
    ''' Builds the whole PDF in memory, saves it to a temporary file, passes that path to
    ''' StartAndWaitProcess, and deletes the file in Finally. Any exception while drawing is shown
    ''' in a message box.
    ''' </summary>
    Private Sub PrintReport()
        Dim myFont As Font = New Font("Courier New", 11)
        Dim myFont2 As Font = New Font("Courier New", 9)
        Me.TabControl1.SelectedIndex = 0
        Me.C1PdfDocument1.Clear()
        ' The temporary file sits under the current company's folder below the database path. It
        ' is deleted again in Finally, so it does not persist.
        Dim strTempPDF As String = g_strDatabasePath & g_strMyCompanyID & "\Temp.pdf"
        Dim strPath As String = strTempPDF

        Dim intX As Integer = 0
        Dim intY As Integer = 0
        ' These factors map on-screen control positions to PDF points. For example, a box at (600,
        ' 400) is drawn at X 435 and Y 284.
        Dim dblXScale As Single = 0.725
        Dim dblYScale As Single = 0.71
        Dim rect As RectangleF = Me.C1PdfDocument1.PageRectangle
        Dim sf As System.Drawing.StringFormat = New System.Drawing.StringFormat

        Try
            Dim img As Image = My.Resources._23_UC_018
            Me.C1PdfDocument1.DrawImage(img, Me.C1PdfDocument1.PageRectangle)
            ' Scrolling an AutoScroll panel shifts its children's Location values. A negative
            ' picture box Y means the panel is scrolled, so it is reset to the top before any
            ' Location is read for positioning.
            If Me.C1PictureBox1.Bounds.Location.Y < 0 Then
                Me.Panel1.AutoScrollPosition = New Point(0, 0)
            End If
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' Header fields use fixed page coordinates in a wide, left-aligned, vertically centred
            ' rectangle. Only X and Y change between the calls.
            rect = New RectangleF(0, 0, 1000, 25)
            rect.Y = intY + 60
            rect.X = intX + 490
            Me.C1PdfDocument1.DrawString(Me.TextBox1.Text, myFont, Brushes.Black, rect, sf)
            rect.Y = intY + 78
            Me.C1PdfDocument1.DrawString(Me.TextBox2.Text, myFont, Brushes.Black, rect, sf)
            rect.Y = intY + 96
            Me.C1PdfDocument1.DrawString(Me.TextBox3.Text, myFont, Brushes.Black, rect, sf)
            rect.Y = intY + 114
            Me.C1PdfDocument1.DrawString(Me.TextBox4.Text, myFont, Brushes.Black, rect, sf)

            rect.X = intX + 40
            rect.Y = intY + 118
            Me.C1PdfDocument1.DrawString(Me.TextBox5.Text, myFont, Brushes.Black, rect, sf)
            rect.Y = intY + 132
            Me.C1PdfDocument1.DrawString(Me.TextBox6.Text, myFont, Brushes.Black, rect, sf)
            rect.Y = intY + 150
            Me.C1PdfDocument1.DrawString(Me.TextBox7.Text, myFont, Brushes.Black, rect, sf)
            rect.Y = intY + 168
            Me.C1PdfDocument1.DrawString(Me.TextBox8.Text, myFont, Brushes.Black, rect, sf)
            rect.Y = intY + 186
            Me.C1PdfDocument1.DrawString(Me.TextBox9.Text, myFont, Brushes.Black, rect, sf)

            rect.Y = intY + 296  '-line1
            rect.X = intX + 60
            Me.C1PdfDocument1.DrawString(Me.TextBox10.Text, myFont, Brushes.Black, rect, sf)
            rect.X = intX + 200
            Me.C1PdfDocument1.DrawString(Me.TextBox11.Text, myFont, Brushes.Black, rect, sf)
            rect.Y = intY + 318  '-line2
            rect.X = intX + 60
            Me.C1PdfDocument1.DrawString(Me.TextBox12.Text, myFont, Brushes.Black, rect, sf)
            rect.X = intX + 200
            Me.C1PdfDocument1.DrawString(Me.TextBox13.Text, myFont, Brushes.Black, rect, sf)
            rect.Y = intY + 340  '-line3
            rect.X = intX + 60
            Me.C1PdfDocument1.DrawString(Me.TextBox14.Text, myFont, Brushes.Black, rect, sf)
            rect.X = intX + 200
            Me.C1PdfDocument1.DrawString(Me.TextBox15.Text, myFont, Brushes.Black, rect, sf)

            ' The rate is placed at its scaled on-screen position rather than at a fixed
            ' coordinate.
            rect.Y = intY + TextBox17.Location.Y * dblYScale
            rect.X = intX + TextBox17.Location.X * dblXScale
            Me.C1PdfDocument1.DrawString(Me.TextBox17.Text, myFont, Brushes.Black, rect, sf)

            rect.Y = intY + 685 '-line4
            rect.X = intX + 80
            Me.C1PdfDocument1.DrawString(Me.TextBox32.Text, myFont, Brushes.Black, rect, sf)
            rect.X = intX + 335
            Me.C1PdfDocument1.DrawString(Me.TextBox30.Text, myFont, Brushes.Black, rect, sf)
            rect.Y = intY + 710 '-line5
            rect.X = intX + 80
            Me.C1PdfDocument1.DrawString(Me.TextBox31.Text, myFont, Brushes.Black, rect, sf)
            rect.X = intX + 335
            Me.C1PdfDocument1.DrawString(Me.TextBox33.Text, myFont, Brushes.Black, rect, sf)

            ' Amounts are right-aligned in an 85-point-wide box, so the decimal points line up at
            ' the box's right edge. Every amount down to TextBox27 reuses TextBox18's X position,
            ' and only Y changes.
            rect = New RectangleF(intX, intY, 85, 25) ' wages
            sf.Alignment = StringAlignment.Far
            rect.Y = intY + TextBox18.Location.Y * dblYScale
            rect.X = intX + TextBox18.Location.X * dblXScale
            ' Each amount is reformatted to two decimals with thousands separators removed. For
            ' example, "12,345.67" is printed as "12345.67".
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox18.Text), 2).ToString.Replace(",", ""), myFont, Brushes.Black, rect, sf)

            rect.Y = intY + TextBox19.Location.Y * dblYScale
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox19.Text), 2).ToString.Replace(",", ""), myFont, Brushes.Black, rect, sf)

            rect.Y = intY + TextBox20.Location.Y * dblYScale
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox20.Text), 2).ToString.Replace(",", ""), myFont, Brushes.Black, rect, sf)

            rect.Y = intY + TextBox21.Location.Y * dblYScale
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox21.Text), 2).ToString.Replace(",", ""), myFont, Brushes.Black, rect, sf)

            rect.Y = intY + TextBox22.Location.Y * dblYScale
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox22.Text), 2).ToString.Replace(",", ""), myFont, Brushes.Black, rect, sf)
            rect.Y = intY + TextBox23.Location.Y * dblYScale
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox23.Text), 2).ToString.Replace(",", ""), myFont, Brushes.Black, rect, sf)
            rect.Y = intY + TextBox25.Location.Y * dblYScale
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox25.Text), 2).ToString.Replace(",", ""), myFont, Brushes.Black, rect, sf)
            rect.Y = intY + TextBox26.Location.Y * dblYScale
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox26.Text), 2).ToString.Replace(",", ""), myFont, Brushes.Black, rect, sf)
            rect.Y = intY + TextBox27.Location.Y * dblYScale
            ' A blank amount-due box, which means 9.99 or less, is skipped, because parsing empty
            ' text would throw.
            If Me.TextBox27.Text.Length > 0 Then Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox27.Text), 2).ToString.Replace(",", ""), myFont, Brushes.Black, rect, sf)

            rect.X = intX + TextBox28.Location.X * dblXScale
            ' These two amounts use TextBox28's column, and the first is shifted down 5 points.
            rect.Y = intY + TextBox28.Location.Y * dblYScale + 5
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox28.Text), 2).ToString.Replace(",", ""), myFont, Brushes.Black, rect, sf)
            rect.Y = intY + TextBox29.Location.Y * dblYScale
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox29.Text), 2).ToString.Replace(",", ""), myFont, Brushes.Black, rect, sf)

            ' Every row of the first grid, starting at row 0, is printed at 18-point spacing from
            ' Y 540. There is no row limit on this page.
            If Me.C1FlexGrid1.Rows.Count > 0 Then
                Dim i As Integer = 0
                Dim j As Integer = 1
                Dim nSpace As Integer = 18
                For k As Integer = 0 To Me.C1FlexGrid1.Rows.Count - 1
                    rect = New RectangleF(intX, intY, 1000, 25)
                    sf.LineAlignment = StringAlignment.Center
                    sf.Alignment = StringAlignment.Near

                    rect.Y = intY + 540 + nSpace * i
                    rect.X = intX + 60
                    Me.C1PdfDocument1.DrawString(Me.C1FlexGrid1(k, 1).ToString, myFont, Brushes.Black, rect, sf)
                    rect.X = intX + 200
                    ' The text joins column 4, a comma, and column 2 into a single string.
                    Me.C1PdfDocument1.DrawString(Me.C1FlexGrid1(k, 4).ToString & ", " & Me.C1FlexGrid1(k, 2).ToString, myFont, Brushes.Black, rect, sf)

                    rect = New RectangleF(intX, intY, 65, 25)
                    sf.Alignment = StringAlignment.Far
                    rect.Y = intY + 540 + nSpace * i
                    rect.X = intX + 500
                    ' Column 5 is right-aligned in a narrower 65-point box at X 500.
                    Me.C1PdfDocument1.DrawString(FormatNumber(Me.C1FlexGrid1(k, 5), 2).ToString.Replace(",", ""), myFont, Brushes.Black, rect, sf)

                    i = i + 1

                Next

            End If


            ' The second grid gets continuation pages on a different background image. Its tab is
            ' selected and its panel is scrolled to the top so that the Location-based positions
            ' are not offset.
            If Me.C1FlexGrid2.Rows.Count > 0 Then
                Dim sum As Decimal = 0
                Me.TabControl1.SelectedIndex = 1
                Me.C1PdfDocument1.NewPage()
                Dim img2 As Image = My.Resources._19_UC_018_2
                Me.C1PdfDocument1.DrawImage(img2, Me.C1PdfDocument1.PageRectangle)

                If Me.C1PictureBox2.Bounds.Location.Y < 0 Then
                    Me.Panel2.AutoScrollPosition = New Point(0, 0)
                End If
                sf.LineAlignment = StringAlignment.Center
                sf.Alignment = StringAlignment.Near

                rect = New RectangleF(intX, intY, 1000, 25)
                rect.Y = intY + TextBox34.Location.Y * dblYScale
                rect.X = intX + TextBox34.Location.X * dblXScale
                Me.C1PdfDocument1.DrawString(Me.TextBox34.Text, myFont, Brushes.Black, rect, sf)
                rect.Y = intY + TextBox35.Location.Y * dblYScale
                rect.X = intX + TextBox35.Location.X * dblXScale
                Me.C1PdfDocument1.DrawString(Me.TextBox35.Text, myFont, Brushes.Black, rect, sf)
                rect.Y = intY + TextBox36.Location.Y * dblYScale
                rect.X = intX + TextBox36.Location.X * dblXScale
                Me.C1PdfDocument1.DrawString(Me.TextBox36.Text, myFont, Brushes.Black, rect, sf)
                rect.X = intX + TextBox37.Location.X * dblXScale
                Me.C1PdfDocument1.DrawString(Me.TextBox37.Text, myFont, Brushes.Black, rect, sf)

                ' Rows are placed 23 points apart, starting from TextBox39's row, with a maximum
                ' of 25 rows per page.
                Dim i As Integer = 0
                Dim j As Integer = 1
                Dim nSpace As Integer = 23
                Dim pageCount As Integer = 2
                For k As Integer = 0 To Me.C1FlexGrid2.Rows.Count - 1
                    ' When 25 rows have been drawn, that page's own total is written, and a new
                    ' page with the same image and header is started. For example, 60 rows produce
                    ' pages of 25, 25 and 10 rows, each with its own total.
                    If i = 25 Then
                        rect = New RectangleF(intX, intY, 90, 25)
                        sf.Alignment = StringAlignment.Far
                        rect.Y = intY + TextBox38.Location.Y * dblYScale '48.Total SUI Contributions Due this quarter
                        rect.X = intX + TextBox38.Location.X * dblXScale
                        Me.C1PdfDocument1.DrawString(FormatNumber(sum, 2).ToString.Replace(",", ""), myFont, Brushes.Black, rect, sf)

                        pageCount = pageCount + 1
                        Me.C1PdfDocument1.NewPage()

                        Me.C1PdfDocument1.DrawImage(img2, Me.C1PdfDocument1.PageRectangle)
                        rect = New RectangleF(intX, intY, 1000, 25)
                        sf.LineAlignment = StringAlignment.Center
                        sf.Alignment = StringAlignment.Near
                        rect.Y = intY + TextBox34.Location.Y * dblYScale
                        rect.X = intX + TextBox34.Location.X * dblXScale
                        Me.C1PdfDocument1.DrawString(Me.TextBox34.Text, myFont, Brushes.Black, rect, sf)
                        rect.Y = intY + TextBox35.Location.Y * dblYScale
                        rect.X = intX + TextBox35.Location.X * dblXScale
                        Me.C1PdfDocument1.DrawString(Me.TextBox35.Text, myFont, Brushes.Black, rect, sf)
                        rect.Y = intY + TextBox36.Location.Y * dblYScale
                        rect.X = intX + TextBox36.Location.X * dblXScale
                        Me.C1PdfDocument1.DrawString(Me.TextBox36.Text, myFont, Brushes.Black, rect, sf)
                        rect.X = intX + TextBox37.Location.X * dblXScale
                        Me.C1PdfDocument1.DrawString(Me.TextBox37.Text, myFont, Brushes.Black, rect, sf)

                        ' The row position and page total restart, so the total in TextBox38's
                        ' spot covers only the rows on that page.
                        i = 0
                        sum = 0
                    End If
                    rect = New RectangleF(intX, intY, 1000, 25)
                    sf.LineAlignment = StringAlignment.Center
                    sf.Alignment = StringAlignment.Near

                    rect.Y = intY + TextBox39.Location.Y * dblYScale + nSpace * i
                    rect.X = intX + TextBox39.Location.X * dblXScale
                    Me.C1PdfDocument1.DrawString(Me.C1FlexGrid2(k, 1).ToString, myFont, Brushes.Black, rect, sf)
                    rect.X = intX + TextBox40.Location.X * dblXScale
                    Me.C1PdfDocument1.DrawString(Me.C1FlexGrid2(k, 4).ToString & ", " & Me.C1FlexGrid2(k, 2).ToString, myFont, Brushes.Black, rect, sf)

                    rect = New RectangleF(intX, intY, 90, 25)
                    sf.Alignment = StringAlignment.Far
                    rect.Y = intY + TextBox41.Location.Y * dblYScale + nSpace * i
                    rect.X = intX + TextBox41.Location.X * dblXScale
                    Me.C1PdfDocument1.DrawString(FormatNumber(Me.C1FlexGrid2(k, 5), 2).ToString.Replace(",", ""), myFont, Brushes.Black, rect, sf)
                    ' The page total accumulates column 5 as Decimal, the same value that was just
                    ' printed.
                    sum = sum + Me.C1FlexGrid2(k, 5)
                    i = i + 1

                Next
                ' Writes the total for the last (or only) continuation page, which was not written
                ' inside the loop.
                rect = New RectangleF(intX, intY, 90, 25)
                sf.Alignment = StringAlignment.Far
                rect.Y = intY + TextBox38.Location.Y * dblYScale '48.Total SUI Contributions Due this quarter
                rect.X = intX + TextBox38.Location.X * dblXScale
                Me.C1PdfDocument1.DrawString(FormatNumber(sum, 2).ToString.Replace(",", ""), myFont, Brushes.Black, rect, sf)
            End If

            ' The document is saved only after all pages have been drawn. An exception before this
            ' point means no file is written.
            Me.C1PdfDocument1.Save(strTempPDF)
            Call StartAndWaitProcess(strPath)

        Catch ex As Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally

            ' Runs after success or failure, so the temporary PDF is removed in either case.
            If System.IO.File.Exists(strTempPDF) Then
                My.Computer.FileSystem.DeleteFile(strTempPDF)
            End If
        End Try

    End Sub
End Class
