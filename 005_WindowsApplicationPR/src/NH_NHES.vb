' Shows a quarterly state unemployment contribution form for the state in Utility.g_strState and
' the period in g_Year and g_Quarter, and prints it to a PDF. On load, RetrieveInfomation works
' out the quarter's dates and fills the text boxes from company, employee-count and wage lookups.
' It also fills C1FlexGrid1 with per-employee lines and their total. PrintReport reads those same
' text boxes and grid back and draws each value on a page background image, at the text box's form
' position scaled to PDF units. It saves the file to a temporary path, passes it to
' StartAndWaitProcess and then deletes it, so printing reproduces only what the loaded form shows.
Imports C1.Win.C1FlexGrid
Imports System.IO

Partial Class NH_NHES

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Fills every field when the form opens, so the form is complete before Print can be pressed.
    ''' </summary>
    Private Sub NH_NHES_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.VisualStyle = g_ProgramVisualStyle

        Call RetrieveInfomation()

    End Sub
    ''' <summary>
    ''' Computes the quarter range, then fills the fields of both printed pages. Values needed on
    ''' page 2 are copied into a second set of text boxes so each page can be drawn from its own
    ''' controls.
    ''' </summary>
    Private Sub RetrieveInfomation()

        ' - Company Info - '
        Dim strState As String = Utility.g_strState
        Dim strYear, strQuarter As String
        Dim dteQuarterFrom, dteQuarterTo As Date

        strYear = g_Year
        strQuarter = g_Quarter

        ' Quarter q starts on day 1 of month 3q-2, so quarter 2 starts on April 1. Val gives 0 for
        ' non-numeric text, which makes the year or month out of range and New Date throws.
        dteQuarterFrom = New Date(Val(strYear), 3 * Val(strQuarter) - 2, 1)

        ' The end date is the first day of the quarter's last month, plus one month, minus one
        ' day. For quarter 4, December 1 becomes January 1 of the next year and then December 31,
        ' so AddMonths handles the year rollover.
        dteQuarterTo = New Date(dteQuarterFrom.Year, dteQuarterFrom.Month + 2, 1).AddMonths(1).AddDays(-1)

        TextBox1.Text = GetStateID(strState, PR_StateIDType._SUIID)
        TextBox31.Text = TextBox1.Text
        TextBox3.Text = strQuarter
        TextBox32.Text = strQuarter

        TextBox4.Text = Format(dteQuarterTo, "MM/dd/yyyy")

        ' RetrieveCompanyInfomation fills the hashtable under integer keys 0 to 7. A missing key
        ' reads as Nothing, which CStr turns into an empty string.
        Dim hstCompany As New Hashtable
        RetrieveCompanyInfomation(hstCompany)

        TextBox23.Text = CStr(hstCompany(0))
        TextBox30.Text = TextBox23.Text

        TextBox5.Text = CStr(hstCompany(1))
        TextBox26.Text = TextBox5.Text
        TextBox6.Text = CStr(hstCompany(2))
        TextBox7.Text = CStr(hstCompany(3))
        TextBox27.Text = TextBox7.Text
        TextBox8.Text = CStr(hstCompany(4))
        TextBox28.Text = TextBox8.Text
        ' Keys 5, 6 and 7 are joined into a single line in the form "5, 6 7".
        TextBox9.Text = CStr(hstCompany(5) & ", " & hstCompany(6) & " " & hstCompany(7))
        TextBox29.Text = TextBox9.Text


        ' Gets one employee count per month of the quarter. dteQuarterFrom's month is at most 10,
        ' so Month + 2 never exceeds 12. For quarter 1 the ranges are Jan 1 to Jan 31, Feb 1 to
        ' Feb 28 or 29, and Mar 1 to Mar 31.
        Dim dteTempFrom, dteTempTo As Date

        dteTempFrom = dteQuarterFrom
        ' The last day of a month is taken as the day before the first of the next month, which
        ' gets month lengths and leap years right.
        dteTempTo = New Date(dteQuarterFrom.Year, dteQuarterFrom.Month + 1, 1).AddDays(-1)
        TextBox10.Text = GetNumberOfEmployeesSubjecttoSUIForState(dteTempFrom, dteTempTo, strState, 0)

        dteTempTo = New Date(dteQuarterFrom.Year, dteQuarterFrom.Month + 2, 1).AddDays(-1)
        dteTempFrom = New Date(dteQuarterFrom.Year, dteQuarterFrom.Month + 1, 1)
        TextBox11.Text = GetNumberOfEmployeesSubjecttoSUIForState(dteTempFrom, dteTempTo, strState, 0)

        dteTempFrom = New Date(dteQuarterFrom.Year, dteQuarterFrom.Month + 2, 1)
        ' The third month ends on the quarter end date already computed above.
        dteTempTo = dteQuarterTo
        TextBox12.Text = GetNumberOfEmployeesSubjecttoSUIForState(dteTempFrom, dteTempTo, strState, 0)

        Dim decSUIMaxWages As Decimal
        ' The setup value read with argument 2 is passed as the wage limit to the taxable-wage
        ' lookup below.
        decSUIMaxWages = GetStateSetupInfo(g_Year, strState, 2)

        Dim decSUIRate As Decimal
        ' The rate is rounded to two decimals once here, so the displayed rate and the tax
        ' computed below use the same figure. It is treated as a percentage.
        decSUIRate = CDec(FormatNumber(GetStateTaxesInfo(g_strState, CStr(g_Year), 1), 2))
        TextBox25.Text = FormatNumber(decSUIRate, 2)

        ' Total subject wages, capped taxable wages and their difference. The difference is parsed
        ' back from the text boxes, so it uses the amounts already rounded to cents. Decimal.Parse
        ' accepts the group separators that FormatNumber inserts.
        TextBox13.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(dteQuarterFrom, dteQuarterTo, strState), 2)
        TextBox15.Text = FormatNumber(GetStateTaxableWagesForSUI(dteQuarterFrom, dteQuarterTo, strState, decSUIMaxWages, Nothing), 2)
        TextBox14.Text = FormatNumber(Decimal.Subtract(Decimal.Parse(TextBox13.Text), Decimal.Parse(TextBox15.Text)), 2)

        ' Tax equals taxable wages times rate divided by 100. For example, 12,000.00 at 2.70 gives
        ' 324.00.
        TextBox16.Text = FormatNumber(Decimal.Divide(Decimal.Multiply(Decimal.Parse(TextBox15.Text), decSUIRate), 100), 2)

        ' The remaining lines are fixed zero amounts with their line labels built into the text.
        ' TextBox18 and TextBox22 repeat the computed tax.
        TextBox17.Text = "65.        $.00"
        TextBox18.Text = TextBox16.Text
        TextBox19.Text = "70.        $.00"
        TextBox20.Text = "75.        $.00"
        TextBox21.Text = "80.        $.00"
        TextBox22.Text = TextBox16.Text

        Dim decTotalPay As Decimal = 0
        ' Fills the grid rows that PrintReport reads. decTotalPay starts at zero, and its value
        ' after the call is shown in both total boxes.
        Retrieve_NHES_Infomation(C1FlexGrid1, dteQuarterFrom, dteQuarterTo, decTotalPay)

        TextBox37.Text = FormatNumber(decTotalPay, 2)
        TextBox38.Text = FormatNumber(decTotalPay, 2)

    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click

        Call PrintReport()

    End Sub

    ''' <summary>
    ''' Builds a PDF by drawing each text box's text over a page-sized background image. Page 1
    ''' carries the header and the amounts. Grid pages are added only when the grid has rows; each
    ''' repeats the header, lists up to 19 rows and ends with a footer. The file is saved in the
    ''' company folder under a fixed name, handed to StartAndWaitProcess, and deleted in Finally
    ''' whether or not the steps before it succeeded.
    ''' </summary>
    Private Sub PrintReport()

        Dim fntTitle As New Font("Courier New", 11)
        Dim fntText As New Font("Courier New", 9)

        C1PdfDocument1.Clear()

        Dim strTempFile As String = g_strDatabasePath & g_strMyCompanyID & "\"
        ' Because the name is fixed, each print reuses the same path in that company folder.
        Dim strFile As String = strTempFile & "C1PdfDocument_TEMP_.pdf"

        Dim intX, intY As Integer
        Dim decFrmX, dectoY As Single

        intX = 0
        intY = 0

        ' These factors convert a control's form position into PDF page units. A box at (400, 200)
        ' is drawn at (290, 143). intX and intY are offsets that stay at zero.
        decFrmX = 0.725
        dectoY = 0.715

        Dim rect As RectangleF = C1PdfDocument1.PageRectangle

        Dim sf As New StringFormat

        Dim decTOTAL As Decimal = 0

        Dim intCurrentPage As Integer = 1
        Dim image1 As Image = Nothing, image2 As Image = Nothing
        Try

            ' A negative Y means the preview panel is scrolled down. Scrolling back to the top
            ' makes the text boxes' Location values match the unscrolled layout that the scale
            ' factors assume.
            If C1PictureBox1.Bounds.Location.Y < 0 Then
                Me.SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            image1 = My.Resources.NH_NHES_p1
            ' The image is stretched over the whole page, so the scaled positions line up with the
            ' printed form.
            C1PdfDocument1.DrawImage(image1, C1PdfDocument1.PageRectangle)
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' Text fields use a box 1000 wide and 25 high, left-aligned and vertically centred, so
            ' the scaled Y sets where the text sits.
            rect = New RectangleF(intX, intY, 1000, 25)

            rect.Y = intY + (TextBox1.Location.Y * dectoY)
            rect.X = intX + (TextBox1.Location.X * decFrmX)
            C1PdfDocument1.DrawString(TextBox1.Text, fntTitle, Brushes.Black, rect, sf)

            ' TextBox3 is drawn on TextBox1's row, so only X changes.
            rect.X = intX + (TextBox3.Location.X * decFrmX)
            C1PdfDocument1.DrawString(TextBox3.Text, fntTitle, Brushes.Black, rect, sf)


            rect.Y = intY + (TextBox2.Location.Y * dectoY)
            rect.X = intX + (TextBox2.Location.X * decFrmX)
            C1PdfDocument1.DrawString(TextBox2.Text, fntTitle, Brushes.Black, rect, sf)


            rect.X = intX + (TextBox4.Location.X * decFrmX)
            C1PdfDocument1.DrawString(TextBox4.Text, fntTitle, Brushes.Black, rect, sf)

            rect.Y = intY + (TextBox5.Location.Y * dectoY)
            rect.X = intX + (TextBox5.Location.X * decFrmX)
            C1PdfDocument1.DrawString(TextBox5.Text, fntTitle, Brushes.Black, rect, sf)


            ' TextBox6 to TextBox9 keep TextBox5's X and change only Y, so they print as one
            ' column.
            rect.Y = intY + (TextBox6.Location.Y * dectoY)
            C1PdfDocument1.DrawString(TextBox6.Text, fntTitle, Brushes.Black, rect, sf)


            rect.Y = intY + (TextBox7.Location.Y * dectoY)
            C1PdfDocument1.DrawString(TextBox7.Text, fntTitle, Brushes.Black, rect, sf)


            rect.Y = intY + (TextBox8.Location.Y * dectoY)
            C1PdfDocument1.DrawString(TextBox8.Text, fntTitle, Brushes.Black, rect, sf)


            rect.Y = intY + (TextBox9.Location.Y * dectoY)
            C1PdfDocument1.DrawString(TextBox9.Text, fntTitle, Brushes.Black, rect, sf)


            rect.Y = intY + (TextBox23.Location.Y * dectoY)
            rect.X = intX + (TextBox23.Location.X * decFrmX)
            C1PdfDocument1.DrawString(TextBox23.Text, fntTitle, Brushes.Black, rect, sf)


            rect.Y = intY + (TextBox10.Location.Y * dectoY)
            rect.X = intX + (TextBox10.Location.X * decFrmX)
            C1PdfDocument1.DrawString(TextBox10.Text, fntTitle, Brushes.Black, rect, sf)


            rect.X = intX + (TextBox11.Location.X * decFrmX)
            C1PdfDocument1.DrawString(TextBox11.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = intX + (TextBox12.Location.X * decFrmX)
            C1PdfDocument1.DrawString(TextBox12.Text, fntTitle, Brushes.Black, rect, sf)


            rect.Y = intY + (TextBox25.Location.Y * dectoY)
            rect.X = intX + (TextBox25.Location.X * decFrmX)
            C1PdfDocument1.DrawString(TextBox25.Text, fntTitle, Brushes.Black, rect, sf)

            ' Amounts use a box 130 wide with right alignment. rect.X is the left edge, so the
            ' right ends of all amounts line up at X + 130.
            rect = New RectangleF(intX, intY, 130, 25)
            sf.Alignment = StringAlignment.Far

            rect.X = intX + (TextBox13.Location.X * decFrmX)
            rect.Y = intY + (TextBox13.Location.Y * dectoY)
            C1PdfDocument1.DrawString(TextBox13.Text, fntTitle, Brushes.Black, rect, sf)

            ' The amount lines below all share TextBox13's X.
            rect.Y = intY + (TextBox14.Location.Y * dectoY)
            C1PdfDocument1.DrawString(TextBox14.Text, fntTitle, Brushes.Black, rect, sf)

            rect.Y = intY + (TextBox15.Location.Y * dectoY)
            C1PdfDocument1.DrawString(TextBox15.Text, fntTitle, Brushes.Black, rect, sf)

            rect.Y = intY + (TextBox16.Location.Y * dectoY)
            C1PdfDocument1.DrawString(TextBox16.Text, fntTitle, Brushes.Black, rect, sf)

            rect.Y = intY + (TextBox17.Location.Y * dectoY)
            C1PdfDocument1.DrawString(TextBox17.Text, fntTitle, Brushes.Black, rect, sf)

            rect.Y = intY + (TextBox18.Location.Y * dectoY)
            C1PdfDocument1.DrawString(TextBox18.Text, fntTitle, Brushes.Black, rect, sf)

            rect.Y = intY + (TextBox19.Location.Y * dectoY)
            C1PdfDocument1.DrawString(TextBox19.Text, fntTitle, Brushes.Black, rect, sf)

            rect.Y = intY + (TextBox20.Location.Y * dectoY)
            C1PdfDocument1.DrawString(TextBox20.Text, fntTitle, Brushes.Black, rect, sf)

            rect.Y = intY + (TextBox21.Location.Y * dectoY)
            C1PdfDocument1.DrawString(TextBox21.Text, fntTitle, Brushes.Black, rect, sf)

            rect.Y = intY + (TextBox22.Location.Y * dectoY)
            C1PdfDocument1.DrawString(TextBox22.Text, fntTitle, Brushes.Black, rect, sf)

            If C1FlexGrid1.Rows.Count > 0 Then

                If C1PictureBox2.Bounds.Location.Y < 0 Then
                    Me.SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
                End If

                ' Grid pages reuse image2. It is loaded once here and disposed in Finally.
                C1PdfDocument1.NewPage()

                image2 = My.Resources.NH_NHES_p2
                C1PdfDocument1.DrawImage(image2, C1PdfDocument1.PageRectangle)
                sf.LineAlignment = StringAlignment.Center
                sf.Alignment = StringAlignment.Near

                rect = New RectangleF(intX, intY, 1000, 25)
                rect.X = intX + (TextBox26.Location.X * decFrmX)
                rect.Y = intY + (TextBox26.Location.Y * dectoY)
                C1PdfDocument1.DrawString(TextBox26.Text, fntTitle, Brushes.Black, rect, sf)

                rect.Y = intY + (TextBox27.Location.Y * dectoY)
                C1PdfDocument1.DrawString(TextBox27.Text, fntTitle, Brushes.Black, rect, sf)

                rect.Y = intY + (TextBox28.Location.Y * dectoY)
                C1PdfDocument1.DrawString(TextBox28.Text, fntTitle, Brushes.Black, rect, sf)

                rect.Y = intY + (TextBox29.Location.Y * dectoY)
                C1PdfDocument1.DrawString(TextBox29.Text, fntTitle, Brushes.Black, rect, sf)

                rect.X = intX + (TextBox31.Location.X * decFrmX)
                rect.Y = intY + (TextBox31.Location.Y * dectoY)
                C1PdfDocument1.DrawString(TextBox31.Text, fntTitle, Brushes.Black, rect, sf)

                rect.X = intX + (TextBox32.Location.X * decFrmX)
                C1PdfDocument1.DrawString(TextBox32.Text, fntTitle, Brushes.Black, rect, sf)

                rect.X = intX + (TextBox39.Location.X * decFrmX)
                rect.Y = intY + (TextBox39.Location.Y * dectoY)
                C1PdfDocument1.DrawString(TextBox39.Text, fntTitle, Brushes.Black, rect, sf)

                ' TextBox30 is drawn on TextBox39's row, so Y is kept from the previous step.
                rect.X = intX + (TextBox30.Location.X * decFrmX)

                C1PdfDocument1.DrawString(TextBox30.Text, fntTitle, Brushes.Black, rect, sf)

                ' intRow counts the rows on the current page and sets each row's Y offset, with
                ' intIncrement as the row spacing. The third row on a page (intRow 2) is drawn 52
                ' units below TextBox33's scaled Y.
                Dim intRow As Integer = 0
                Dim intTempRow As Integer = 1
                Dim intIncrement As Integer = 26

                For iRow As Integer = 0 To C1FlexGrid1.Rows.Count - 1
                    ' The break is checked before a row is drawn, so a page holds exactly 19 rows
                    ' and a new page starts only when a 20th row exists. With 19 rows there is one
                    ' grid page; with 20 rows there are two, and the second holds one row.
                    If intRow = 19 Then

                        rect = New RectangleF(intX, intY, 110, 25)
                        sf.Alignment = StringAlignment.Far

                        rect.X = intX + (TextBox37.Location.X * decFrmX)
                        rect.Y = intY + (TextBox37.Location.Y * dectoY)
                        ' Each finished page's footer shows the quarter total from TextBox37 and,
                        ' at TextBox38's place, that page's own sum in decTOTAL, which is reset
                        ' after the break.
                        C1PdfDocument1.DrawString(TextBox37.Text, fntTitle, Brushes.Black, rect, sf)

                        rect.X = intX + (TextBox38.Location.X * decFrmX)
                        C1PdfDocument1.DrawString(FormatNumber(decTOTAL, 2), fntTitle, Brushes.Black, rect, sf)

                        C1PdfDocument1.NewPage()
                        intCurrentPage += 1

                        ' The new page is given the same header as the first grid page before any
                        ' rows are drawn on it.
                        C1PdfDocument1.DrawImage(image2, C1PdfDocument1.PageRectangle)

                        rect = New RectangleF(intX, intY, 1000, 25)
                        sf.LineAlignment = StringAlignment.Center
                        sf.Alignment = StringAlignment.Near

                        rect.X = intX + (TextBox26.Location.X * decFrmX)
                        rect.Y = intY + (TextBox26.Location.Y * dectoY)
                        C1PdfDocument1.DrawString(TextBox26.Text, fntTitle, Brushes.Black, rect, sf)

                        rect.Y = intY + (TextBox27.Location.Y * dectoY)
                        C1PdfDocument1.DrawString(TextBox27.Text, fntTitle, Brushes.Black, rect, sf)

                        rect.Y = intY + (TextBox28.Location.Y * dectoY)
                        C1PdfDocument1.DrawString(TextBox28.Text, fntTitle, Brushes.Black, rect, sf)

                        rect.Y = intY + (TextBox29.Location.Y * dectoY)
                        C1PdfDocument1.DrawString(TextBox29.Text, fntTitle, Brushes.Black, rect, sf)

                        rect.X = intX + (TextBox31.Location.X * decFrmX)
                        rect.Y = intY + (TextBox31.Location.Y * dectoY)
                        C1PdfDocument1.DrawString(TextBox31.Text, fntTitle, Brushes.Black, rect, sf)

                        rect.X = intX + (TextBox32.Location.X * decFrmX)
                        C1PdfDocument1.DrawString(TextBox32.Text, fntTitle, Brushes.Black, rect, sf)

                        rect.X = intX + (TextBox39.Location.X * decFrmX)
                        rect.Y = intY + (TextBox39.Location.Y * dectoY)
                        C1PdfDocument1.DrawString(TextBox39.Text, fntTitle, Brushes.Black, rect, sf)

                        rect.X = intX + (TextBox30.Location.X * decFrmX)
                        C1PdfDocument1.DrawString(TextBox30.Text, fntTitle, Brushes.Black, rect, sf)

                        intRow = 0
                        decTOTAL = 0

                    End If

                    rect = New RectangleF(intX, intY, 1000, 25)
                    sf.LineAlignment = StringAlignment.Center
                    sf.Alignment = StringAlignment.Near
                    rect.Y = intY + (TextBox33.Location.Y * dectoY) + (intIncrement * intRow)
                    rect.X = intX + (TextBox33.Location.X * decFrmX)
                    ' Columns 2 to 4 must hold a value in every row. A Nothing cell makes ToString
                    ' throw, which ends printing in the Catch below. Column 1 is empty for an
                    ' employee with no SSN.
                    C1PdfDocument1.DrawString(C1FlexGrid1(iRow, 1) & "", fntTitle, Brushes.Black, rect, sf)

                    rect.X = intX + (TextBox34.Location.X * decFrmX)
                    C1PdfDocument1.DrawString(C1FlexGrid1(iRow, 2).ToString.ToUpper, fntTitle, Brushes.Black, rect, sf)

                    rect.X = intX + (TextBox35.Location.X * decFrmX)
                    C1PdfDocument1.DrawString(C1FlexGrid1(iRow, 3).ToString.ToUpper, fntTitle, Brushes.Black, rect, sf)

                    rect = New RectangleF(intX, intY, 110, 25)
                    sf.Alignment = StringAlignment.Far

                    rect.Y = intY + (TextBox36.Location.Y * dectoY) + (intIncrement * intRow)
                    rect.X = intX + (TextBox36.Location.X * decFrmX)
                    C1PdfDocument1.DrawString(C1FlexGrid1(iRow, 4).ToString, fntTitle, Brushes.Black, rect, sf)

                    ' The cell value is converted to Decimal implicitly. A non-numeric cell
                    ' throws, and printing stops in the Catch.
                    decTOTAL += C1FlexGrid1(iRow, 4)

                    intRow += 1
                    intTempRow += 1

                Next

            End If

            ' Draws the footer for the last page, since the loop only adds footers when it starts
            ' a new page.
            rect = New RectangleF(intX, intY, 110, 25)
            sf.Alignment = StringAlignment.Far
            rect.X = intX + (TextBox37.Location.X * decFrmX)
            rect.Y = intY + (TextBox37.Location.Y * dectoY)
            C1PdfDocument1.DrawString(TextBox37.Text, fntTitle, Brushes.Black, rect, sf)

            rect.X = intX + (TextBox38.Location.X * decFrmX)
            C1PdfDocument1.DrawString(FormatNumber(decTOTAL, 2), fntTitle, Brushes.Black, rect, sf)

            ' The PDF must be saved before StartAndWaitProcess is called. Finally deletes it only
            ' after that call returns.
            C1PdfDocument1.Save(strFile)

            StartAndWaitProcess(strFile)
        Catch ex As Exception
            ' The exception message is appended directly to the fixed text. Finally still runs
            ' afterwards.
            MsgBox("Can't print the report." & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs on success and on failure. It removes the temporary PDF and disposes whichever
            ' page images were loaded from resources.
            If IO.File.Exists(strFile) Then
                My.Computer.FileSystem.DeleteFile(strFile)
            End If
            If image1 IsNot Nothing Then image1.Dispose()
            If image2 IsNot Nothing Then image2.Dispose()
        End Try

    End Sub

End Class
