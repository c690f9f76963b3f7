' Clsas: MT_UI_5 Screen
Imports System.IO
''' <summary>
''' A form that fills read-only text boxes and two grids for one state, year and quarter, and can
''' render them onto a PDF form image. Most text boxes exist twice, so that the second-page header
''' can be redrawn from its own copies.
''' </summary>
Friend Class MT_UI_5
    Inherits C1.Win.C1Ribbon.C1RibbonForm
   ''' <summary>
   ''' Closes the form without saving. Nothing is kept in the form between openings, because every
   ''' value is recomputed on load.
   ''' </summary>
   Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Applies the program-wide visual style before any data is loaded, so the fields are drawn in
    ''' the final theme.
    ''' </summary>
    Private Sub MT_UI_5_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set Visual Theme for the screen
        Me.VisualStyle = g_ProgramVisualStyle

        ' All figures are computed once here, at load time. Printing later reads the text boxes
        ' and grids this call fills, so they must be filled before the print action runs.
        RetrieveInfomation()
    End Sub
    ''' <summary>
    ''' Takes the selected state, year and quarter from globals. It derives the quarter's date
    ''' ranges, fills header, payroll, rate and wage fields, and fills both detail grids. Several
    ''' later fields are worked out from the formatted text of earlier ones rather than from
    ''' variables.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim dumMonthStart As Date       ' Start date of the quarter
        Dim dumMonthEnd As Date         ' End date of the quarter
        Dim dumQuarterMonth As Date     ' End date of the month after the quarter
        Dim dumFromDate As Date         ' Start date of each month in the quarter
        Dim dumToDate As Date           ' End date of each month in the quarter

        ' Get Company Information from database
        Dim dumHT As New Hashtable
        ' Copies of the globals are taken once, so every lookup in this method uses the same
        ' state, year and quarter.
        Dim dumStateName As String = g_strState
        Dim dumYear As String = g_Year
        Dim dumQuarter As String = g_Quarter

        ' Get quarter dates
        dumMonthStart = New Date(Val(dumYear), 3 * Val(dumQuarter) - 2, 1)
        ' The first day of the quarter's third month, plus one month, minus one day, gives the
        ' quarter end. For quarter 2: June 1, then July 1, then June 30. Month plus 2 never passes
        ' 12, because the quarter start month is 1, 4, 7 or 10. The start date on the line above
        ' is 3*Q-2, so the quarter value must be 1 to 4, or the Date constructor throws.
        With New Date(dumMonthStart.Year, dumMonthStart.Month + 2, 1)
            dumMonthEnd = .AddMonths(1).AddDays(-1)
        End With
        ' Same base date, but two months ahead, to get the last day of the month after the
        ' quarter. For quarter 1: March 1, then May 1, then April 30. For quarter 4: December 1,
        ' then February 1 of the next year, then January 31 of the next year.
        With New Date(dumMonthStart.Year, dumMonthStart.Month + 2, 1)
            dumQuarterMonth = .AddMonths(2).AddDays(-1)
        End With

        ' Dates are shown as MM/dd/yyyy. TextBox31, TextBox29, TextBox30 and TextBox24 to
        ' TextBox28 mirror the first-page header. PrintReport draws those copies at their own
        ' positions on every continuation page.
        TextBox1.Text = Format(dumMonthEnd, "MM/dd/yyyy")           ' Quarter end date
        TextBox31.Text = TextBox1.Text                              ' Quarter end date
        TextBox2.Text = Format(dumQuarterMonth, "MM/dd/yyyy")       ' Quarter month
        ' The state account number is looked up by the SUIID identifier type for the selected
        ' state name.
        TextBox3.Text = GetStateID(dumStateName, PR_StateIDType._SUIID)
        TextBox29.Text = TextBox3.Text

        ' Retrieve Company information from database
        RetrieveCompanyInfomation(dumHT)

        ' RetrieveCompanyInfomation is expected to fill the hashtable under integer keys 0 to 7. A
        ' key that is missing yields Nothing, which leaves the text box empty.
        TextBox4.Text = dumHT.Item(0)
        TextBox30.Text = TextBox4.Text
        TextBox5.Text = dumHT.Item(1)
        TextBox24.Text = TextBox5.Text
        TextBox6.Text = dumHT.Item(2)
        TextBox25.Text = TextBox6.Text
        TextBox7.Text = dumHT.Item(3)
        TextBox26.Text = TextBox7.Text

        TextBox8.Text = dumHT.Item(4)
        TextBox27.Text = TextBox8.Text
        ' Keys 5, 6 and 7 are joined as "a,b c": a comma with no space, then a single space. They
        ' print as one line.
        TextBox9.Text = dumHT.Item(5) & "," & dumHT.Item(6) & " " & dumHT.Item(7)
        TextBox28.Text = TextBox9.Text

        ' Payroll information
        ' Get the number employee
        ' At the end of first month payroll
        dumFromDate = dumMonthStart
        ' The first of the next month minus one day gives the end of month one. For a quarter
        ' starting July 1, the range is July 1 to July 31.
        With New Date(dumMonthStart.Year, dumMonthStart.Month + 1, 1)
            dumToDate = .AddDays(-1)
        End With
        ' Each monthly head count uses a range that starts and ends inside one month. The last
        ' argument is passed as 0 for all three months.
        TextBox10.Text = GetNumberOfEmployeesSubjecttoSUIForState(dumFromDate, dumToDate, dumStateName, 0)

        ' At the end of second month payroll
        With New Date(dumMonthStart.Year, dumMonthStart.Month + 2, 1)
            dumToDate = .AddDays(-1)
        End With
        ' The second month runs from the first of month two to the day before month three starts.
        ' For quarter 1, that is February 1 to February 28 or 29.
        dumFromDate = New Date(dumMonthStart.Year, dumMonthStart.Month + 1, 1)
        TextBox11.Text = GetNumberOfEmployeesSubjecttoSUIForState(dumFromDate, dumToDate, dumStateName, 0)

        ' At the end of Third month payroll
        dumFromDate = New Date(dumMonthStart.Year, dumMonthStart.Month + 2, 1)
        ' The third month ends on the quarter end computed above, so leap years and month lengths
        ' come from AddDays.
        dumToDate = dumMonthEnd
        TextBox12.Text = GetNumberOfEmployeesSubjecttoSUIForState(dumFromDate, dumToDate, dumStateName, 0)

        ' Get Threshold value from database
        Dim dumThresholdValue As Decimal = GetStateSetupInfo(g_Year, dumStateName, 3)
        ' The threshold is read with selector 3 from the state setup for the year. It is shown as
        ' currency and is passed as the threshold argument when taxable wages are computed below.
        TextBox23.Text = FormatCurrency(dumThresholdValue)

        ' FormatNumber returns a string. Assigning it to a Decimal rounds the rate to two decimal
        ' places before it is displayed and summed.
        Dim dumSmallSUI As Decimal = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 1), 2)
        TextBox46.Text = FormatNumber(dumSmallSUI, 2)

        ' The second rate is read with selector 2 and goes through the same two-place rounding as
        ' the first.
        Dim dumLargeSUI As Decimal = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 2), 2)
        TextBox47.Text = FormatNumber(dumLargeSUI, 2)
        ' The combined rate in TextBox48 feeds the steps below, which parse the displayed text
        ' back with Decimal.Parse, so the grouping separators from FormatNumber are accepted.
        ' TextBox14 is TextBox13 minus TextBox15. TextBox16 is TextBox48 divided by 100 at four
        ' places, for example 1.38 becomes 0.0138. TextBox17 is TextBox15 times TextBox16, and
        ' TextBox22 repeats TextBox17. TextBox18 to TextBox20 are fixed at 0.00, and TextBox21 is
        ' left blank.
        TextBox48.Text = FormatNumber(dumSmallSUI + dumLargeSUI, 2)

        ' Get Total subject wages of state SUI paid
        TextBox13.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(dumMonthStart, dumMonthEnd, dumStateName), 2)

        ' Get Subjest wages of state for SUI
        TextBox15.Text = FormatNumber(GetStateTaxableWagesForSUI(dumMonthStart, dumMonthEnd, dumStateName, dumThresholdValue, Nothing), 2)

        ' Get GE this year
        TextBox14.Text = FormatNumber(Decimal.Parse(TextBox13.Text) - Decimal.Parse(TextBox15.Text), 2)

        ' Rate
        TextBox16.Text = FormatNumber(Decimal.Parse(TextBox48.Text) / 100, 4)

        ' Excess GE-this year
        TextBox17.Text = FormatNumber(Decimal.Parse(TextBox15.Text) * Decimal.Parse(TextBox16.Text), 2)

        ' Excess GE-Last year
        TextBox18.Text = "0.00"

        ' Excess GE- for year
        TextBox19.Text = "0.00"

        ' Remaining Excess GE
        TextBox20.Text = "0.00"

        ' Total Excess GE
        TextBox21.Text = ""

        ' Remark
        TextBox22.Text = TextBox17.Text

        ' Keys 0 to 3 are preset to 0. Any key that Retrieve_MT_UI5_Infomation leaves unchanged
        ' then still formats as 0.00 below.
        Dim dumHashDetailTable As New Hashtable

        For I As Integer = 0 To 3 Step 1
            dumHashDetailTable(I) = 0
        Next I

        ' Loads the detail rows into both grids for the quarter's full date range, and may update
        ' the four totals in the table.
        Retrieve_MT_UI5_Infomation(C1FlexGrid1, C1FlexGrid2, dumHashDetailTable, dumMonthStart, dumMonthEnd)

        ' The page count treats the first page as holding 12 rows and each further page as holding
        ' 21. For 12 rows the result is 1. For 13 it is Int(1/21)+2 = 2. For 33 it is 21/21+1 = 2.
        ' For 34 it is 3. For 5 rows, (-7 Mod 21) is -7 and Int(-7/21) is -1, giving 1.
        Dim dumRows As Integer = C1FlexGrid1.Rows.Count + C1FlexGrid2.Rows.Count
        If dumRows > 0 Then
            TextBox37.Text = IIf(((dumRows - 12) Mod 21) = 0, ((dumRows - 12) / 21 + 1), Int((dumRows - 12) / 21) + 2)
            ' The current page number is 1 for display. The printed pages use their own counter,
            ' CheckRow.
            TextBox34.Text = "1"
        End If
        ' The four totals from the table are displayed. PrintReport does not print TextBox45 and
        ' TextBox44; it re-sums the grid columns and prints those sums at the same positions.
        TextBox45.Text = FormatNumber(dumHashDetailTable(0), 2)
        TextBox44.Text = FormatNumber(dumHashDetailTable(1), 2)
        TextBox38.Text = FormatNumber(dumHashDetailTable(2), 2)
        TextBox39.Text = FormatNumber(dumHashDetailTable(3), 2)
    End Sub

    ''' <summary>
    ''' Builds a PDF from the current field values.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub
    ''' <summary>
    ''' Draws the form image as the page background and overlays each field's text. Each text box's
    ''' on-screen Location is scaled into page coordinates. The first grid goes on page one. The
    ''' second grid goes on continuation pages of 21 rows each, with per-page totals and page
    ''' numbers. The file is saved, opened, then deleted.
    ''' </summary>
    Private Sub PrintReport()
        Dim f As New Font("Arial", 11)      ' Font use for display data
        Dim ft As New Font("Arial", 9)    ' Font use for Title and Header

        ' Clearing first makes a repeat print start from an empty document instead of adding pages
        ' to the previous output.
        C1PdfDocument1.Clear()

        ' The output goes to a fixed name in the company's data folder, so each print overwrites
        ' the previous temporary file.
        Dim FileName As String = g_strDatabasePath & g_strMyCompanyID & "\Temp.pdf"
        Dim FileName_DLA As String = FileName & ""
        Dim locX As Integer = 0
        Dim locY As Integer = 0     ' Star printing location
        ' Every printed position is the text box's screen X or Y times these ratios. Moving a text
        ' box in the designer therefore moves its printed text on the form image.
        Dim locX_ratio As Single = 0.725
        Dim locY_ratio As Single = 0.712

        ' Code cho phep xuong trang. in footer
        Dim pdfRect As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat

        Dim TotalEmpTax As Decimal = 0
        Dim TotalEmpLowTax As Decimal = 0
        Dim CheckRow As Integer = 2
        Dim myimage As Image
        Dim myimage1 As Image

        Try
            'Trimm form truoc khi print
            Dim fRect As Rectangle = C1PictureBox1.Bounds
            Dim pLoc As Point = fRect.Location
            ' When the picture box has been scrolled above the view, the panel is returned to its
            ' origin before any Location values are read for placement.
            If pLoc.Y < 0 Then
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            'Phan Dau
            myimage = My.Resources.MT_UI_5
            ' The background must be drawn before the strings, because later drawing covers
            ' earlier drawing.
            C1PdfDocument1.DrawImage(myimage, C1PdfDocument1.PageRectangle)

            sf.LineAlignment = System.Drawing.StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            '3.Id - row5            
            pdfRect = New RectangleF(locX, locY, 1000, 25)
            ' X is set once here and kept for the next four fields, so TextBox5 to TextBox9 print
            ' in one column at TextBox5's X.
            pdfRect.Y = locY + (TextBox5.Location.Y * locY_ratio)
            pdfRect.X = locX + (TextBox5.Location.X * locX_ratio)
            C1PdfDocument1.DrawString(TextBox5.Text, f, Brushes.Black, pdfRect, sf)

            ' 4.Street Address - row6
            pdfRect.Y = locY + (TextBox6.Location.Y * locY_ratio)
            C1PdfDocument1.DrawString(TextBox6.Text, f, Brushes.Black, pdfRect, sf)
            '5. City - row7
            pdfRect.Y = locY + (TextBox7.Location.Y * locY_ratio)
            C1PdfDocument1.DrawString(TextBox7.Text, f, Brushes.Black, pdfRect, sf)

            '6. City - row7
            pdfRect.Y = locY + (TextBox8.Location.Y * locY_ratio)
            C1PdfDocument1.DrawString(TextBox8.Text, f, Brushes.Black, pdfRect, sf)
            '6. City - row7
            pdfRect.Y = locY + (TextBox9.Location.Y * locY_ratio)
            C1PdfDocument1.DrawString(TextBox9.Text, f, Brushes.Black, pdfRect, sf)

            ' 10. Employees Subject to SUI as of _ row13
            pdfRect.Y = locY + (TextBox10.Location.Y * locY_ratio)
            ' The three monthly head counts share TextBox10's X and differ only in Y.
            pdfRect.X = locX + (TextBox10.Location.X * locX_ratio)
            C1PdfDocument1.DrawString(TextBox10.Text, f, Brushes.Black, pdfRect, sf)

            '11. Date Second Month Column - row13
            pdfRect.Y = locY + (TextBox11.Location.Y * locY_ratio)
            C1PdfDocument1.DrawString(TextBox11.Text, f, Brushes.Black, pdfRect, sf)

            '12. Date Second Month Column - row13
            pdfRect.Y = locY + (TextBox12.Location.Y * locY_ratio)
            C1PdfDocument1.DrawString(TextBox12.Text, f, Brushes.Black, pdfRect, sf)

            ' Comment: row14
            pdfRect.Y = locY + (TextBox1.Location.Y * locY_ratio)
            ' Both dates print on TextBox1's row, each at its own text box's X.
            pdfRect.X = locX + (TextBox1.Location.X * locX_ratio)
            C1PdfDocument1.DrawString(TextBox1.Text, f, Brushes.Black, pdfRect, sf)
            pdfRect.X = locX + (TextBox2.Location.X * locX_ratio)
            C1PdfDocument1.DrawString(TextBox2.Text, f, Brushes.Black, pdfRect, sf)

            ' 13. Employer Account Number  - row 15
            pdfRect.Y = locY + (TextBox3.Location.Y * locY_ratio)
            pdfRect.X = locX + (TextBox3.Location.X * locX_ratio)
            C1PdfDocument1.DrawString(TextBox3.Text, f, Brushes.Black, pdfRect, sf)

            ' Another Employer Account Number Another State Account Number - row 18
            pdfRect.Y = locY + (TextBox4.Location.Y * locY_ratio)
            C1PdfDocument1.DrawString(TextBox4.Text, f, Brushes.Black, pdfRect, sf)

            ' Threshold Amount - row 18
            pdfRect.Y = locY + (TextBox46.Location.Y * locY_ratio)
            ' The two rates and their sum share TextBox46's X. The threshold then takes
            ' TextBox23's own X and Y.
            pdfRect.X = locX + (TextBox46.Location.X * locX_ratio)
            C1PdfDocument1.DrawString(TextBox46.Text, f, Brushes.Black, pdfRect, sf)
            pdfRect.Y = locY + (TextBox47.Location.Y * locY_ratio)
            C1PdfDocument1.DrawString(TextBox47.Text, f, Brushes.Black, pdfRect, sf)
            pdfRect.Y = locY + (TextBox48.Location.Y * locY_ratio)
            C1PdfDocument1.DrawString(TextBox48.Text, f, Brushes.Black, pdfRect, sf)
            pdfRect.X = locX + (TextBox23.Location.X * locX_ratio)
            pdfRect.Y = locY + (TextBox23.Location.Y * locY_ratio)
            C1PdfDocument1.DrawString(TextBox23.Text, f, Brushes.Black, pdfRect, sf)

            ' From here, amounts go in a 105-unit box with far alignment, so numbers right-align
            ' to a common edge whatever their length.
            pdfRect = New RectangleF(locX, locY, 105, 25)
            sf.Alignment = StringAlignment.Far

            ' row 21
            ' (1) 
            pdfRect.X = locX + (TextBox13.Location.X * locX_ratio)
            pdfRect.Y = locY + (TextBox13.Location.Y * locY_ratio)
            C1PdfDocument1.DrawString(TextBox13.Text, f, Brushes.Black, pdfRect, sf)
            ' (2)
            pdfRect.Y = locY + (TextBox14.Location.Y * locY_ratio)
            C1PdfDocument1.DrawString(TextBox14.Text, f, Brushes.Black, pdfRect, sf)
            ' (3)
            pdfRect.Y = locY + (TextBox15.Location.Y * locY_ratio)
            C1PdfDocument1.DrawString(TextBox15.Text, f, Brushes.Black, pdfRect, sf)
            ' (4)
            pdfRect.Y = locY + (TextBox16.Location.Y * locY_ratio)
            C1PdfDocument1.DrawString(TextBox16.Text, f, Brushes.Black, pdfRect, sf)
            ' (5)
            pdfRect.Y = locY + (TextBox17.Location.Y * locY_ratio)
            C1PdfDocument1.DrawString(TextBox17.Text, f, Brushes.Black, pdfRect, sf)
            ' (6)
            pdfRect.Y = locY + (TextBox18.Location.Y * locY_ratio)
            C1PdfDocument1.DrawString(TextBox18.Text, f, Brushes.Black, pdfRect, sf)
            ' (7)
            pdfRect.Y = locY + (TextBox19.Location.Y * locY_ratio)
            C1PdfDocument1.DrawString(TextBox19.Text, f, Brushes.Black, pdfRect, sf)
            ' (8)
            pdfRect.Y = locY + (TextBox20.Location.Y * locY_ratio)
            C1PdfDocument1.DrawString(TextBox20.Text, f, Brushes.Black, pdfRect, sf)
            ' (9)
            pdfRect.Y = locY + (TextBox21.Location.Y * locY_ratio)
            C1PdfDocument1.DrawString(TextBox21.Text, f, Brushes.Black, pdfRect, sf)
            ' (10)
            pdfRect.Y = locY + (TextBox22.Location.Y * locY_ratio)
            C1PdfDocument1.DrawString(TextBox22.Text, f, Brushes.Black, pdfRect, sf)

            ' The first grid's rows are laid out from the TextBox43, TextBox42, TextBox41 and
            ' TextBox40 positions. Each row is 15 units below the last, with no page break for
            ' this grid.
            Dim k As Integer = 0
            Dim distance As Integer = 15
            If C1FlexGrid1.Rows.Count > 0 Then
                For I As Integer = 0 To C1FlexGrid1.Rows.Count - 1 Step 1
                    pdfRect = New RectangleF(locX, locY, 1000, 25)
                    sf.LineAlignment = StringAlignment.Center
                    sf.Alignment = StringAlignment.Near
                    pdfRect.Y = locY + (TextBox43.Location.Y * locY_ratio) + (distance * k)

                    pdfRect.X = locX + (TextBox43.Location.X * locX_ratio)
                    ' Column 1 is concatenated with an empty string, so an empty cell prints
                    ' blank. Columns 2 to 4 call ToString directly, and column 2 is printed in
                    ' upper case.
                    C1PdfDocument1.DrawString(C1FlexGrid1(I, 1) & "", f, Brushes.Black, pdfRect, sf)

                    pdfRect.X = locX + (TextBox42.Location.X * locX_ratio)
                    C1PdfDocument1.DrawString(C1FlexGrid1(I, 2).ToString().ToUpper(), f, Brushes.Black, pdfRect, sf)

                    pdfRect = New RectangleF(locX, locY, 105, 25)
                    sf.Alignment = StringAlignment.Far
                    pdfRect.Y = locY + (TextBox41.Location.Y * locY_ratio) + (distance * k)
                    pdfRect.X = locX + (TextBox41.Location.X * locX_ratio)
                    C1PdfDocument1.DrawString(C1FlexGrid1(I, 3).ToString(), f, Brushes.Black, pdfRect, sf)
                    ' The second amount column is shifted 10 units left of its text box's scaled
                    ' X.
                    pdfRect.X = locX + (TextBox40.Location.X * locX_ratio) - 10
                    C1PdfDocument1.DrawString(C1FlexGrid1(I, 4).ToString(), f, Brushes.Black, pdfRect, sf)

                    ' Columns 3 and 4 are converted to Decimal as they are added, so a non-numeric
                    ' cell raises an error that the Catch below reports.
                    TotalEmpTax += C1FlexGrid1(I, 3)
                    TotalEmpLowTax += C1FlexGrid1(I, 4)

                    k = k + 1
                Next I

            End If

            pdfRect = New RectangleF(locX, locY, 105, 25)
            sf.Alignment = StringAlignment.Far
            pdfRect.X = locX + (TextBox45.Location.X * locX_ratio)
            pdfRect.Y = locY + (TextBox45.Location.Y * locY_ratio)
            ' The first-page totals are the sums just accumulated, not the TextBox45 and TextBox44
            ' text. The second total uses the same 10-unit left shift as its column.
            C1PdfDocument1.DrawString(FormatNumber(TotalEmpTax, 2), f, Brushes.Black, pdfRect, sf)

            pdfRect.X = locX + (TextBox44.Location.X * locX_ratio) - 10
            C1PdfDocument1.DrawString(FormatNumber(TotalEmpLowTax, 2), f, Brushes.Black, pdfRect, sf)
            ' Continuation pages are produced only when the second grid has rows. Each page uses
            ' the MT_UI_5A image and a repeated header.
            If C1FlexGrid2.Rows.Count > 0 Then

                'Trimm form truoc khi print
                Dim fRect1 As Rectangle = C1PictureBox2.Bounds
                Dim pLoc1 As Point = fRect1.Location
                If pLoc1.Y < 0 Then
                    SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
                End If

                ' The new page must start before its background is drawn. Otherwise the image
                ' would cover page one.
                C1PdfDocument1.NewPage()

                'Phan Dau
                myimage1 = My.Resources.MT_UI_5A
                C1PdfDocument1.DrawImage(myimage1, C1PdfDocument1.PageRectangle)

                sf.LineAlignment = System.Drawing.StringAlignment.Center
                sf.Alignment = StringAlignment.Near

                ' Get data for Employees names
                '0.
                pdfRect = New RectangleF(locX, locY, 1000, 25)
                pdfRect.Y = locY + (TextBox24.Location.Y * locY_ratio)
                pdfRect.X = locX + (TextBox24.Location.X * locX_ratio)
                C1PdfDocument1.DrawString(TextBox24.Text, f, Brushes.Black, pdfRect, sf)
                '1.
                pdfRect.Y = locY + (TextBox25.Location.Y * locY_ratio)
                C1PdfDocument1.DrawString(TextBox25.Text, f, Brushes.Black, pdfRect, sf)
                '2.
                pdfRect.Y = locY + (TextBox26.Location.Y * locY_ratio)
                C1PdfDocument1.DrawString(TextBox26.Text, f, Brushes.Black, pdfRect, sf)
                '3.
                pdfRect.Y = locY + (TextBox27.Location.Y * locY_ratio)
                C1PdfDocument1.DrawString(TextBox27.Text, f, Brushes.Black, pdfRect, sf)
                '4.
                pdfRect.Y = locY + (TextBox28.Location.Y * locY_ratio)
                C1PdfDocument1.DrawString(TextBox28.Text, f, Brushes.Black, pdfRect, sf)
                '5.
                pdfRect.Y = locY + (TextBox29.Location.Y * locY_ratio)
                pdfRect.X = locX + (TextBox29.Location.X * locX_ratio)
                C1PdfDocument1.DrawString(TextBox29.Text, f, Brushes.Black, pdfRect, sf)
                '6.
                pdfRect.Y = locY + (TextBox30.Location.Y * locY_ratio)
                C1PdfDocument1.DrawString(TextBox30.Text, f, Brushes.Black, pdfRect, sf)
                '7.
                pdfRect.Y = locY + (TextBox31.Location.Y * locY_ratio)
                ' The copy fields TextBox29 to TextBox31 print in their own column at TextBox29's
                ' X, separate from TextBox24's column.
                C1PdfDocument1.DrawString(TextBox31.Text, f, Brushes.Black, pdfRect, sf)

                ' TotalEmpTax and TotalEmpLowTax are zeroed here and after each page break, so
                ' each continuation page's footer totals cover only that page's rows.
                TotalEmpTax = 0.0
                TotalEmpLowTax = 0.0
                ' Row spacing on continuation pages is 22 units, and k counts the rows already
                ' placed on the current page.
                k = 0
                distance = 22

                For I As Integer = 0 To C1FlexGrid2.Rows.Count - 1 Step 1
                    ' A full page of 21 rows triggers a footer before the next row is drawn. For
                    ' 50 rows, rows 0 to 20 go on page 2, rows 21 to 41 on page 3, and rows 42 to
                    ' 49 on page 4. The last page's footer comes after the loop.
                    If k = 21 Then
                        'Ve Page Jump
                        ' 5. First Column
                        pdfRect = New RectangleF(locX, locY, 85, 25)
                        sf.Alignment = StringAlignment.Far
                        pdfRect.X = locX + (TextBox38.Location.X * locX_ratio)
                        pdfRect.Y = locY + (TextBox38.Location.Y * locY_ratio)
                        C1PdfDocument1.DrawString(FormatNumber(TotalEmpTax, 2), f, Brushes.Black, pdfRect, sf)

                        ' 6. Second Column
                        pdfRect.X = locX + (TextBox39.Location.X * locX_ratio) - 5
                        C1PdfDocument1.DrawString(FormatNumber(TotalEmpLowTax, 2), f, Brushes.Black, pdfRect, sf)
                        ' 6. Second Column
                        pdfRect = New RectangleF(locX, locY, 1000, 25)
                        sf.LineAlignment = StringAlignment.Center
                        sf.Alignment = StringAlignment.Near
                        pdfRect.Y = locY + (TextBox34.Location.Y * locY_ratio)
                        pdfRect.X = locX + (TextBox34.Location.X * locX_ratio)
                        ' CheckRow starts at 2, because page one is the main form. The total from
                        ' TextBox37 prints beside it.
                        C1PdfDocument1.DrawString(CheckRow.ToString(), f, Brushes.Black, pdfRect, sf)
                        pdfRect.X = locX + (TextBox37.Location.X * locX_ratio)
                        C1PdfDocument1.DrawString(TextBox37.Text, f, Brushes.Black, pdfRect, sf)


                        C1PdfDocument1.NewPage()
                        ' The page counter is advanced only after the footer of the finished page
                        ' has been drawn with the old value.
                        CheckRow = CheckRow + 1

                        C1PdfDocument1.DrawImage(myimage1, C1PdfDocument1.PageRectangle)

                        ' Get data for Employees names
                        '0.
                        pdfRect = New RectangleF(locX, locY, 1000, 25)
                        sf.LineAlignment = StringAlignment.Center
                        sf.Alignment = StringAlignment.Near
                        pdfRect.Y = locY + (TextBox24.Location.Y * locY_ratio)
                        pdfRect.X = locX + (TextBox24.Location.X * locX_ratio)
                        C1PdfDocument1.DrawString(TextBox24.Text, f, Brushes.Black, pdfRect, sf)
                        '1.
                        pdfRect.Y = locY + (TextBox25.Location.Y * locY_ratio)
                        C1PdfDocument1.DrawString(TextBox25.Text, f, Brushes.Black, pdfRect, sf)
                        '2.
                        pdfRect.Y = locY + (TextBox26.Location.Y * locY_ratio)
                        C1PdfDocument1.DrawString(TextBox26.Text, f, Brushes.Black, pdfRect, sf)
                        '3.
                        pdfRect.Y = locY + (TextBox27.Location.Y * locY_ratio)
                        C1PdfDocument1.DrawString(TextBox27.Text, f, Brushes.Black, pdfRect, sf)
                        '4.
                        pdfRect.Y = locY + (TextBox28.Location.Y * locY_ratio)
                        C1PdfDocument1.DrawString(TextBox28.Text, f, Brushes.Black, pdfRect, sf)
                        '5.
                        pdfRect.Y = locY + (TextBox29.Location.Y * locY_ratio)
                        pdfRect.X = locX + (TextBox29.Location.X * locX_ratio)
                        C1PdfDocument1.DrawString(TextBox29.Text, f, Brushes.Black, pdfRect, sf)
                        '6.
                        pdfRect.Y = locY + (TextBox30.Location.Y * locY_ratio)
                        C1PdfDocument1.DrawString(TextBox30.Text, f, Brushes.Black, pdfRect, sf)
                        '7.
                        pdfRect.Y = locY + (TextBox31.Location.Y * locY_ratio)
                        C1PdfDocument1.DrawString(TextBox31.Text, f, Brushes.Black, pdfRect, sf)

                        ' Resetting k puts the pending row at the top of the new page's detail
                        ' area.
                        k = 0
                        TotalEmpTax = 0.0
                        TotalEmpLowTax = 0.0

                    End If
                    ' 3. First Column
                    pdfRect = New RectangleF(locX, locY, 1000, 25)
                    sf.LineAlignment = StringAlignment.Center
                    sf.Alignment = StringAlignment.Near
                    pdfRect.Y = locY + (TextBox32.Location.Y * locY_ratio) + (distance * k)
                    pdfRect.X = locX + (TextBox32.Location.X * locX_ratio)
                    C1PdfDocument1.DrawString(C1FlexGrid2(I, 1) & "", f, Brushes.Black, pdfRect, sf)
                    pdfRect.X = locX + (TextBox33.Location.X * locX_ratio)
                    C1PdfDocument1.DrawString(C1FlexGrid2(I, 2).ToString().ToUpper(), f, Brushes.Black, pdfRect, sf)
                    '4. Second Column
                    pdfRect = New RectangleF(locX, locY, 85, 25)
                    sf.Alignment = StringAlignment.Far
                    pdfRect.Y = locY + (TextBox35.Location.Y * locY_ratio) + (distance * k)
                    pdfRect.X = locX + (TextBox35.Location.X * locX_ratio)
                    C1PdfDocument1.DrawString(C1FlexGrid2(I, 3).ToString(), f, Brushes.Black, pdfRect, sf)
                    ' The second amount column on continuation pages is shifted 5 units left, in a
                    ' narrower box 85 units wide.
                    pdfRect.X = locX + (TextBox36.Location.X * locX_ratio) - 5
                    C1PdfDocument1.DrawString(C1FlexGrid2(I, 4).ToString(), f, Brushes.Black, pdfRect, sf)

                    TotalEmpTax += C1FlexGrid2(I, 3)
                    TotalEmpLowTax += C1FlexGrid2(I, 4)

                    k = k + 1
                Next I

            End If

            ' Print EIN33
            ' 5. First Column
            pdfRect = New RectangleF(locX, locY, 85, 25)
            sf.Alignment = StringAlignment.Far
            pdfRect.X = locX + (TextBox38.Location.X * locX_ratio)
            pdfRect.Y = locY + (TextBox38.Location.Y * locY_ratio)
            C1PdfDocument1.DrawString(FormatNumber(TotalEmpTax, 2), f, Brushes.Black, pdfRect, sf)

            ' 6. Second Column
            pdfRect.X = locX + (TextBox39.Location.X * locX_ratio) - 5
            C1PdfDocument1.DrawString(FormatNumber(TotalEmpLowTax, 2), f, Brushes.Black, pdfRect, sf)
            ' 6. Second Column
            pdfRect = New RectangleF(locX, locY, 1000, 25)
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            pdfRect.Y = locY + (TextBox34.Location.Y * locY_ratio)
            pdfRect.X = locX + (TextBox34.Location.X * locX_ratio)
            C1PdfDocument1.DrawString(CheckRow.ToString(), f, Brushes.Black, pdfRect, sf)
            pdfRect.X = locX + (TextBox37.Location.X * locX_ratio)
            C1PdfDocument1.DrawString(TextBox37.Text, f, Brushes.Black, pdfRect, sf)

            ' The same path is saved and then handed to StartAndWaitProcess. The Finally below
            ' removes it once that call returns or an error occurs.
            C1PdfDocument1.Save(FileName_DLA)
            StartAndWaitProcess(FileName_DLA)
        Catch ex As Exception
            ' Any failure while drawing, converting or saving ends the whole print with this
            ' message. Pages already drawn are not saved.
            MsgBox("Have problems when print report: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The temporary file is removed whether or not printing succeeded. The existence check
            ' avoids a delete error when saving never happened.
            If System.IO.File.Exists(FileName_DLA) Then
                My.Computer.FileSystem.DeleteFile(FileName_DLA)
            End If
        End Try
    End Sub
End Class
