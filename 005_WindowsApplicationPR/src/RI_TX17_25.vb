' Fills a quarterly form for the state in g_strState and prints it as a PDF drawn over a form
' image. On load, RetrieveInfomation works out the quarter's month boundaries from g_Year and
' g_Quarter. It then fetches company details, monthly employee counts, wage limits, rates and
' wages through shared helpers, computes the tax amounts from the text it has already displayed,
' and fills C1FlexGrid1 with one row per employee. ActPrint_Click calls PrintPage_1, plus
' PrintPage_2 when the grid has rows past index 10, then saves, opens and deletes the file. Both
' page methods put their fonts, format and image into m_PrintResources, which ActPrint_Click
' disposes only after the save.
Partial Class RI_TX17_25

    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click

        Me.Close()

    End Sub

    Private Sub RI_TX17_25_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle

        ' Only values 1 to 4 check a button, and any other quarter leaves all four unchecked. The
        ' buttons only show the quarter: printing reads g_Quarter again, so changing the check on
        ' screen does not move the printed mark.
        Select Case g_Quarter
            Case 1
                RadioButton1.Checked = True
            Case 2
                RadioButton2.Checked = True
            Case 3
                RadioButton3.Checked = True
            Case 4
                RadioButton4.Checked = True
        End Select

        RetrieveInfomation()

    End Sub

    ''' <summary>
    ''' Every field comes from the globals g_strState, g_Year and g_Quarter. The tax amounts are
    ''' computed by parsing text already written into TextBox11 and TextBox18, so the order of the
    ''' assignments below matters.
    ''' </summary>
    Private Sub RetrieveInfomation()

        Dim strState As String = g_strState
        ' Despite the prefix this is a String, and Val turns it back into a number when the dates
        ' are built.
        Dim intYear As String = g_Year
        Dim strQuarter As String = g_Quarter
        Dim dtmStart As Date, dtmEnd As Date
        Dim dtmDueDate As Date
        Dim dtmFirstMonthStartDate As Date, dtmFirstMonthEndDate As Date
        Dim dtmSecondMonthStartDate As Date, dtmSecondMonthEndDate As Date
        Dim dtmThirdMonthStartDate As Date, dtmThirdMonthEndDate As Date

        ' The quarter's first month is 3 × quarter − 2, so quarter 3 gives month 7 and a start of
        ' July 1. A quarter outside 1 to 4 gives a month outside 1 to 12, and the Date constructor
        ' throws.
        dtmStart = New Date(CInt(Val(intYear)), (CInt(3 * Val(strQuarter) - 2)), 1)
        ' Takes the first day of the third month, adds a month and steps back a day to reach the
        ' quarter's last day: for quarter 3, Sep 1 → Oct 1 → Sep 30. The start month is at most
        ' 10, so Month + 2 never passes 12.
        dtmEnd = New Date(dtmStart.Year, dtmStart.Month + 2, 1).AddMonths(1).AddDays(-1)
        ' The due date is the last day of the month after the quarter: for quarter 3, Sep 1 + 2
        ' months = Nov 1, minus one day = Oct 31. For quarter 4 it rolls into the next year and
        ' lands on Jan 31.
        dtmDueDate = New Date(dtmStart.Year, dtmStart.Month + 2, 1).AddMonths(2).AddDays(-1)

        dtmFirstMonthStartDate = dtmStart
        ' The first of the following month minus one day gives the month's last day, so for
        ' quarter 1 Feb 1 becomes Jan 31. Month + 1 is at most 11 here.
        dtmFirstMonthEndDate = New Date(dtmStart.Year, dtmStart.Month + 1, 1).AddDays(-1)

        dtmSecondMonthStartDate = New Date(dtmStart.Year, dtmStart.Month + 1, 1)
        dtmSecondMonthEndDate = New Date(dtmStart.Year, dtmStart.Month + 2, 1).AddDays(-1)

        dtmThirdMonthStartDate = New Date(dtmStart.Year, dtmStart.Month + 2, 1)
        dtmThirdMonthEndDate = dtmEnd

        ' Only 2025 and 2026 set an image here, so for any other year the picture box keeps the
        ' background it already had.
        Select Case g_Year
            Case 2026
                C1PictureBox1.BackgroundImage = My.Resources.RI_TX17_26
            Case 2025
                C1PictureBox1.BackgroundImage = My.Resources.RI_TX17_25
        End Select

        TextBox6.Text = Format(dtmDueDate, "MM/dd/yyyy")

        '  Company Information
        Dim CompanyInfomationSetupHashTable As New Hashtable

        ' The helper fills the table under integer keys, and keys 1 and 3 to 7 are read below. Key
        ' 1 goes through ToString, so a missing key 1 throws, while the other keys are assigned or
        ' concatenated directly.
        RetrieveCompanyInfomation(CompanyInfomationSetupHashTable)

        TextBox1.Text = CompanyInfomationSetupHashTable.Item(1).ToString
        TextBox2.Text = CompanyInfomationSetupHashTable.Item(3)
        TextBox3.Text = CompanyInfomationSetupHashTable.Item(4)
        ' Joins keys 5, 6 and 7 on one line as "A, B  C", with a comma after the first value and
        ' two spaces before the last.
        TextBox4.Text = CompanyInfomationSetupHashTable.Item(5) & ", " & CompanyInfomationSetupHashTable.Item(6) & "  " & CompanyInfomationSetupHashTable.Item(7)

        TextBox27.Text = GetStateID(strState, PR_StateIDType._SUIID)

        ' Each month of the quarter gets its own count, taken over that month's start and end
        ' dates as computed above.
        TextBox7.Text = GetNumberOfEmployeesSubjecttoSUIForState(dtmFirstMonthStartDate, dtmFirstMonthEndDate, strState, 0)
        TextBox8.Text = GetNumberOfEmployeesSubjecttoSUIForState(dtmSecondMonthStartDate, dtmSecondMonthEndDate, strState, 0)
        TextBox9.Text = GetNumberOfEmployeesSubjecttoSUIForState(dtmThirdMonthStartDate, dtmThirdMonthEndDate, strState, 0)

        Dim decEmployerMaximumWage As Decimal
        ' The employer limit fills both TextBox30 and TextBox31, with no decimals, and it also
        ' caps the taxable wages shown in TextBox11 further down.
        decEmployerMaximumWage = GetStateSetupInfo(g_Year, strState, PR_PRStateSetupType._EmployerMaxTaxableWage)
        TextBox30.Text = FormatCurrency(decEmployerMaximumWage, 0)
        TextBox31.Text = FormatCurrency(decEmployerMaximumWage, 0)

        Dim decEmployeeMaximumWage As Decimal
        decEmployeeMaximumWage = GetStateSetupInfo(g_Year, strState, PR_PRStateSetupType._EmployeeMaxTaxableWage)
        TextBox32.Text = FormatCurrency(decEmployeeMaximumWage, 0)

        '  Retrieve the Tax Rates
        Dim decUIRate As Decimal
        ' FormatNumber returns a string rounded to two places, which is converted back to Decimal,
        ' so the rate is rounded before any amount uses it (1.234 becomes 1.23).
        decUIRate = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, PR_StateTaxesType._EmployerTaxRateTypeUI), 2)
        TextBox21.Text = FormatNumber(decUIRate, 2)
        Dim decEmployerTaxRate As Decimal
        decEmployerTaxRate = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, PR_StateTaxesType._EmployerTaxRateTypeSUI), 2)
        ' Shows the rate both as a fraction and as a percent: a rate of 1.23 displays as "0.0123 x
        ' 1.23%".
        TextBox28.Text = FormatNumber((decEmployerTaxRate / 100), 4) & " x " & FormatNumber(decEmployerTaxRate, 2) & "%"

        Dim decEmployeeTaxRate As Decimal
        decEmployeeTaxRate = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, PR_StateTaxesType._EmployeeTaxRateTypeUI), 2)
        TextBox29.Text = FormatNumber((decEmployeeTaxRate / 100), 4) & " x " & FormatNumber(decEmployeeTaxRate, 2) & "%"

        ' Total subject wages for the whole quarter, from dtmStart to dtmEnd.
        TextBox10.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(dtmStart, dtmEnd, strState), 2)

        ' Taxable wages for the quarter, with the employer maximum passed as the cap. TextBox14,
        ' TextBox15 and TextBox19 all build on this displayed value.
        TextBox11.Text = FormatNumber(GetStateTaxableWagesForSUI(dtmStart, dtmEnd, strState, decEmployerMaximumWage, Nothing), 2)
        ' Each amount is the displayed rounded wage times the rate, divided by 100: 10,000.00 ×
        ' 1.23 / 100 = 123.00. Decimal.Parse accepts the group separators FormatNumber inserts.
        TextBox14.Text = FormatNumber((Decimal.Parse(TextBox11.Text) * decUIRate) / 100, 2)
        TextBox19.Text = TextBox11.Text
        TextBox15.Text = FormatNumber((Decimal.Parse(TextBox11.Text) * decEmployerTaxRate) / 100, 2)
        ' The employee figure is recomputed with the employee maximum as the cap, and TextBox16
        ' applies the employee rate to it.
        TextBox18.Text = FormatNumber(GetStateTaxableWagesForSUI(dtmStart, dtmEnd, strState, decEmployeeMaximumWage, Nothing), 2)
        TextBox16.Text = FormatNumber((Decimal.Parse(TextBox18.Text) * decEmployeeTaxRate) / 100, 2)

        ' The total adds the three amounts as they are displayed, so it is a sum of already
        ' rounded figures.
        TextBox17.Text = FormatNumber(Decimal.Parse(TextBox14.Text) + Decimal.Parse(TextBox15.Text) + Decimal.Parse(TextBox16.Text), 2)
        Dim decTotalTaxWage As Decimal = 0.0
        ' Fills C1FlexGrid1 for the quarter. TextBox20 shows whatever value decTotalTaxWage holds
        ' after this call, starting from 0.
        Retrieve_RI_TX_17_Infomation(C1FlexGrid1, decTotalTaxWage, dtmStart, dtmEnd)
        TextBox20.Text = FormatNumber(decTotalTaxWage, 2)

    End Sub

    ''' <summary>
    ''' Builds page 1, adds continuation pages when needed, saves to a temporary file, opens it, and
    ''' then always removes the file and releases the drawing resources.
    ''' </summary>
    Private Sub ActPrint_Click(sender As System.Object, e As System.EventArgs) Handles ActPrint.Click

        ' Clears pages left in the document, so each print starts from an empty document.
        C1PdfDocument1.Clear()

        Dim strTempPath As String
        ' The file name is fixed under the company's folder, so every print reuses the same path.
        strTempPath = (g_strDatabasePath & g_strMyCompanyID & "\")

        Dim FullFileName As String
        FullFileName = strTempPath & "TX2517.pdf"

        Try
            PrintPage_1()
            ' Page 1 holds grid rows 0 to 10, so continuation pages are needed only from 12 rows
            ' on.
            If C1FlexGrid1.Rows.Count > 11 Then PrintPage_2()

            C1PdfDocument1.Save(FullFileName)
            StartAndWaitProcess(FullFileName)
        Catch ex As Exception
            MsgBox("Error has occured in displaying PDF Document..." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs whether or not drawing or saving failed, so the file is deleted as soon as
            ' StartAndWaitProcess returns.
            If System.IO.File.Exists(FullFileName) = True Then My.Computer.FileSystem.DeleteFile(FullFileName)
            C1PdfDocument1.Clear()
            ' The page methods add their resources in their own Finally blocks, so these are
            ' released even when drawing threw partway.
            DisposePrintResources(m_PrintResources)
        End Try


    End Sub

    ' The fonts, formats and form images the pages draw with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)

    ''' <summary>
    ''' Places each value at its on-screen control's position scaled to the page: X × 0.725 and Y ×
    ''' 0.7. A control at (200, 100) prints at (145, 70), so moving a control in the designer moves
    ''' its printed value too.
    ''' </summary>
    Private Sub PrintPage_1()

        ' fntBoldText is a regular 9-point font, and the only text drawn with it is the due date.
        Dim fntNormalText As New Drawing.Font("Arial", 11)
        Dim fntBoldText As New Drawing.Font("Arial", 9)
        Dim fntOther As New Drawing.Font("Arial", 11, Drawing.FontStyle.Bold)

        Dim x As Integer = 0
        Dim y As Integer = 0
        Dim x_Ratio As Single
        Dim y_Ratio As Single
        Dim rectf As Drawing.RectangleF

        x_Ratio = 0.725
        y_Ratio = 0.7

        rectf = C1PdfDocument1.PageRectangle
        Dim sf As New Drawing.StringFormat
        Dim PrintImage As Image = Nothing

        Try

            ' Print out background picture
            If C1PictureBox1.Bounds.Location.Y < 0 Then SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)

            ' Uses the same year choice as the on-screen background.
            Select Case g_Year
                Case 2026
                    PrintImage = My.Resources.RI_TX17_26
                Case 2025
                    PrintImage = My.Resources.RI_TX17_25
            End Select

            C1PdfDocument1.DrawImage(PrintImage, C1PdfDocument1.PageRectangle)

            sf.LineAlignment = Drawing.StringAlignment.Center
            sf.Alignment = Drawing.StringAlignment.Near
            rectf = New Drawing.RectangleF(x, y, 1000, 25)

            rectf.Y = y + (TextBox1.Location.Y * y_Ratio)
            rectf.X = x + (TextBox1.Location.X * x_Ratio)
            ' The name is cut to 25 characters so it fits the printed box.
            If TextBox1.Text.Length > 25 Then
                C1PdfDocument1.DrawString(TextBox1.Text.Substring(0, 25), fntNormalText, Brushes.Black, rectf, sf)
            Else
                C1PdfDocument1.DrawString(TextBox1.Text, fntNormalText, Brushes.Black, rectf, sf)
            End If

            rectf.X = x + (TextBox2.Location.X * x_Ratio) + 2
            rectf.Y = y + (TextBox2.Location.Y * y_Ratio)
            C1PdfDocument1.DrawString(TextBox2.Text, fntNormalText, Brushes.Black, rectf, sf)

            ' TextBox3 and TextBox4 reuse TextBox2's X, which is shifted right by 2.
            rectf.Y = y + (TextBox3.Location.Y * y_Ratio)
            C1PdfDocument1.DrawString(TextBox3.Text, fntNormalText, Brushes.Black, rectf, sf)

            rectf.Y = y + (TextBox4.Location.Y * y_Ratio)
            C1PdfDocument1.DrawString(TextBox4.Text, fntNormalText, Brushes.Black, rectf, sf)

            rectf.Y = y + (TextBox27.Location.Y * y_Ratio)
            rectf.X = x + (TextBox27.Location.X * x_Ratio)
            C1PdfDocument1.DrawString(TextBox27.Text, fntNormalText, Brushes.Black, rectf, sf)

            ' The X mark sits 5 points above its button and 3 points right, or 1 point right for
            ' quarter 4.
            Select Case g_Quarter
                Case 1
                    rectf.Y = y + (RadioButton1.Location.Y * y_Ratio) - 5
                    rectf.X = x + (RadioButton1.Location.X * x_Ratio) + 3
                    C1PdfDocument1.DrawString("X", fntNormalText, Brushes.Black, rectf, sf)
                Case 2
                    rectf.Y = y + (RadioButton2.Location.Y * y_Ratio) - 5
                    rectf.X = x + (RadioButton2.Location.X * x_Ratio) + 3
                    C1PdfDocument1.DrawString("X", fntNormalText, Brushes.Black, rectf, sf)
                Case 3
                    rectf.Y = y + (RadioButton3.Location.Y * y_Ratio) - 5
                    rectf.X = x + (RadioButton3.Location.X * x_Ratio) + 3
                    C1PdfDocument1.DrawString("X", fntNormalText, Brushes.Black, rectf, sf)
                Case 4
                    rectf.Y = y + (RadioButton4.Location.Y * y_Ratio) - 5
                    rectf.X = x + (RadioButton4.Location.X * x_Ratio) + 1
                    C1PdfDocument1.DrawString("X", fntNormalText, Brushes.Black, rectf, sf)
            End Select

            ' Only X changes, so the due date keeps the Y of the quarter mark, or TextBox27's Y
            ' when the quarter is not 1 to 4.
            rectf.X = x + (TextBox6.Location.X * x_Ratio)
            C1PdfDocument1.DrawString(TextBox6.Text, fntBoldText, Brushes.Black, rectf, sf)

            ' The three monthly counts share TextBox7's Y and differ only in X.
            rectf.X = x + (TextBox7.Location.X * x_Ratio)
            rectf.Y = y + (TextBox7.Location.Y * y_Ratio)
            C1PdfDocument1.DrawString(TextBox7.Text, fntNormalText, Brushes.Black, rectf, sf)
            rectf.X = x + (TextBox8.Location.X * x_Ratio)
            C1PdfDocument1.DrawString(TextBox8.Text, fntNormalText, Brushes.Black, rectf, sf)
            rectf.X = x + (TextBox9.Location.X * x_Ratio)
            C1PdfDocument1.DrawString(TextBox9.Text, fntNormalText, Brushes.Black, rectf, sf)

            rectf.Y = y + (TextBox21.Location.Y * y_Ratio)
            rectf.X = x + (TextBox21.Location.X * x_Ratio)
            C1PdfDocument1.DrawString(TextBox21.Text, fntOther, Brushes.Black, rectf, sf)

            ' From here on the vertical scale is 0.711, both for the money fields and for the grid
            ' rows.
            y_Ratio = 0.711

            ' A 75-wide right-aligned box makes the numbers end at X + 75.
            rectf = New Drawing.RectangleF(x, y, 75, 25)
            sf.Alignment = Drawing.StringAlignment.Far

            rectf.X = x + (TextBox10.Location.X * x_Ratio)
            rectf.Y = y + (TextBox10.Location.Y * y_Ratio)
            C1PdfDocument1.DrawString(TextBox10.Text, fntNormalText, Brushes.Black, rectf, sf)
            ' TextBox11, TextBox19 and TextBox18 are drawn in TextBox10's column.
            rectf.Y = y + (TextBox11.Location.Y * y_Ratio)
            C1PdfDocument1.DrawString(TextBox11.Text, fntNormalText, Brushes.Black, rectf, sf)
            rectf.Y = y + (TextBox19.Location.Y * y_Ratio)
            C1PdfDocument1.DrawString(TextBox19.Text, fntNormalText, Brushes.Black, rectf, sf)
            rectf.Y = y + (TextBox18.Location.Y * y_Ratio)
            C1PdfDocument1.DrawString(TextBox18.Text, fntNormalText, Brushes.Black, rectf, sf)

            ' The four amounts share TextBox14's column.
            rectf.X = x + (TextBox14.Location.X * x_Ratio)
            rectf.Y = y + (TextBox14.Location.Y * y_Ratio)
            C1PdfDocument1.DrawString(TextBox14.Text, fntNormalText, Brushes.Black, rectf, sf)
            rectf.Y = y + (TextBox15.Location.Y * y_Ratio)
            C1PdfDocument1.DrawString(TextBox15.Text, fntNormalText, Brushes.Black, rectf, sf)
            rectf.Y = y + (TextBox16.Location.Y * y_Ratio)
            C1PdfDocument1.DrawString(TextBox16.Text, fntNormalText, Brushes.Black, rectf, sf)
            rectf.Y = y + (TextBox17.Location.Y * y_Ratio)
            C1PdfDocument1.DrawString(TextBox17.Text, fntNormalText, Brushes.Black, rectf, sf)

            rectf.X = x + (TextBox20.Location.X * x_Ratio)
            rectf.Y = y + (TextBox20.Location.Y * y_Ratio)
            C1PdfDocument1.DrawString(TextBox20.Text, fntNormalText, Brushes.Black, rectf, sf)


            ' Print out the dynamic data
            Dim decTotalTaxableWages As Decimal = 0.0
            Dim intCurrentRow As Integer = 0

            ' Rows are 18 points apart: row n prints at TextBox22's scaled Y + 18n, so row 3 is 54
            ' points below row 0.
            Dim intMaxRecorterOfPage1 As Integer = 18
            Dim intMaxSpace As Integer

            ' The last row index drawn on page 1 is at most 10. A grid with one row draws only row
            ' 0.
            intMaxSpace = IIf(C1FlexGrid1.Rows.Count > 11, 10, C1FlexGrid1.Rows.Count - 1)

            ' Row 0 is drawn like any other row. An empty grid gives an upper bound of −1, so
            ' nothing is drawn.
            For intRow As Integer = 0 To intMaxSpace

                rectf = New Drawing.RectangleF(x, y, 1000, 25)
                sf.LineAlignment = Drawing.StringAlignment.Center
                sf.Alignment = Drawing.StringAlignment.Near

                rectf.Y = y + TextBox22.Location.Y * y_Ratio + (intMaxRecorterOfPage1 * intCurrentRow)
                rectf.X = x + (TextBox22.Location.X * x_Ratio)
                ' Grid columns 1, 2, 4 and 5 are drawn left-aligned, and column 3 right-aligned
                ' below. Column 1 is empty for an employee without a number and prints blank; a
                ' cell of the other columns that is Nothing throws, and the error goes to
                ' ActPrint_Click, so no document is saved.
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(intRow, 1) & "", fntNormalText, Brushes.Black, rectf, sf)
                rectf.X = x + (TextBox26.Location.X * x_Ratio)
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(intRow, 2).ToString.ToUpper, fntNormalText, Brushes.Black, rectf, sf)
                rectf.X = x + (TextBox24.Location.X * x_Ratio)
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(intRow, 4).ToString.ToUpper, fntNormalText, Brushes.Black, rectf, sf)
                rectf.X = x + (TextBox25.Location.X * x_Ratio)
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(intRow, 5).ToString.ToUpper, fntNormalText, Brushes.Black, rectf, sf)

                ' Column 3 goes in a 100-wide right-aligned box at TextBox23, which lines its
                ' digits up on the right.
                rectf = New Drawing.RectangleF(x, y, 100, 25)
                sf.Alignment = Drawing.StringAlignment.Far

                rectf.Y = y + TextBox23.Location.Y * y_Ratio + (intMaxRecorterOfPage1 * intCurrentRow)
                rectf.X = x + (TextBox23.Location.X * x_Ratio)
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(intRow, 3).ToString, fntNormalText, Brushes.Black, rectf, sf)
                intCurrentRow += 1

            Next
        Finally
            ' Handed to ActPrint_Click instead of being disposed here, even when drawing throws.
            m_PrintResources.AddRange(New IDisposable() {PrintImage, sf, fntNormalText, fntBoldText, fntOther})
        End Try

    End Sub

    ''' <summary>
    ''' Draws grid rows from 11 on, at fixed page coordinates instead of control positions. Each
    ''' page holds up to 24 rows, repeats the header, and prints a subtotal of its own rows only.
    ''' </summary>
    Private Sub PrintPage_2()

        Dim fntNormalText As New Drawing.Font("Arial", 11)
        Dim fntBoldText As New Drawing.Font("Arial", 9)
        Dim fntOther As New Drawing.Font("Arial", 11, Drawing.FontStyle.Bold)

        Dim x As Integer = 0
        Dim y As Integer = 0
        Dim x_Ratio As Single
        Dim y_Ratio As Single
        Dim rectf As Drawing.RectangleF

        x_Ratio = 0.725
        y_Ratio = 0.711

        rectf = C1PdfDocument1.PageRectangle
        Dim sf As New Drawing.StringFormat
        Dim PrintImage As Image = Nothing

        Try

            ' Print out background picture
            If C1PictureBox1.Bounds.Location.Y < 0 Then SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)

            ' The same continuation image is used for every year.
            PrintImage = My.Resources.RI_Add_TX17_25

            ' Adds the page before drawing, so page 1 stays first in the document.
            C1PdfDocument1.NewPage()

            C1PdfDocument1.DrawImage(PrintImage, C1PdfDocument1.PageRectangle)

            sf.LineAlignment = Drawing.StringAlignment.Center
            sf.Alignment = Drawing.StringAlignment.Near
            rectf = New Drawing.RectangleF(x, y, 1000, 25)
            rectf.Y = y + 120
            rectf.X = x + 105
            ' Strings.Left cuts the name to 25 characters, the same as page 1, and also accepts
            ' shorter text.
            C1PdfDocument1.DrawString(Strings.Left(TextBox1.Text, 25), fntNormalText, Brushes.Black, rectf, sf)

            rectf.X = x + 360
            C1PdfDocument1.DrawString(TextBox27.Text, fntNormalText, Brushes.Black, rectf, sf)

            rectf.Y = y + 140
            rectf.X = x + 190
            C1PdfDocument1.DrawString(g_Year, fntNormalText, Brushes.Black, rectf, sf)

            ' The mark moves 30 points per quarter, from 232 for quarter 1: quarter 3 gives 232 +
            ' 60 = 292.
            Select Case g_Quarter
                Case 1
                    rectf.X = x + 232
                Case 2
                    rectf.X = x + 262
                Case 3
                    rectf.X = x + 292
                Case 4
                    rectf.X = x + 322
            End Select

            C1PdfDocument1.DrawString("X", fntNormalText, Brushes.Black, rectf, sf)


            ' Print out the dynamic data
            Dim decTotalTaxableWages As Decimal = 0.0
            Dim intCurrentRow As Integer = 0

            ' Rows are 23 points apart, starting at Y 200 as set by intRectfYPosition.
            Dim intMaxRecorterOfPage1 As Integer = 23
            Dim intRectfYPosition As Integer = 200

            ' Continues after the last row page 1 drew.
            For intRow As Integer = 11 To C1FlexGrid1.Rows.Count - 1

                ' After 24 rows the page gets its subtotal and a new page starts with the header
                ' redrawn. With 60 grid rows, rows 11–34 go on one page, rows 35–58 on the next,
                ' and row 59 alone on a third.
                If intCurrentRow = 24 Then

                    rectf = New Drawing.RectangleF(x, y, 120, 25)
                    sf.Alignment = Drawing.StringAlignment.Far
                    rectf.X = x + 300
                    rectf.Y = y + 755
                    C1PdfDocument1.DrawString(FormatNumber(decTotalTaxableWages, 2), fntNormalText, Brushes.Black, rectf, sf)

                    C1PdfDocument1.NewPage()
                    C1PdfDocument1.DrawImage(PrintImage, C1PdfDocument1.PageRectangle)

                    sf.LineAlignment = Drawing.StringAlignment.Center
                    sf.Alignment = Drawing.StringAlignment.Near

                    rectf = New Drawing.RectangleF(x, y, 1000, 25)
                    rectf.Y = y + 120
                    rectf.X = x + 105
                    C1PdfDocument1.DrawString(Strings.Left(TextBox1.Text, 25), fntNormalText, Brushes.Black, rectf, sf)

                    rectf.X = x + 360
                    C1PdfDocument1.DrawString(TextBox27.Text, fntNormalText, Brushes.Black, rectf, sf)

                    rectf.Y = y + 140
                    rectf.X = x + 190
                    C1PdfDocument1.DrawString(g_Year, fntNormalText, Brushes.Black, rectf, sf)

                    Select Case g_Quarter
                        Case 1
                            rectf.X = x + 232
                        Case 2
                            rectf.X = x + 262
                        Case 3
                            rectf.X = x + 292
                        Case 4
                            rectf.X = x + 322
                    End Select

                    C1PdfDocument1.DrawString("X", fntNormalText, Brushes.Black, rectf, sf)

                    ' Resetting both the row count and the subtotal makes each page's total cover
                    ' only its own rows.
                    intCurrentRow = 0
                    decTotalTaxableWages = 0.0

                End If

                rectf = New Drawing.RectangleF(x, y, 1000, 25)
                sf.LineAlignment = Drawing.StringAlignment.Center
                sf.Alignment = Drawing.StringAlignment.Near

                rectf.Y = y + intRectfYPosition + (intMaxRecorterOfPage1 * intCurrentRow)
                rectf.X = x + 45
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(intRow, 1) & "", fntNormalText, Brushes.Black, rectf, sf)
                rectf.X = x + 150
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(intRow, 2).ToString.ToUpper, fntNormalText, Brushes.Black, rectf, sf)
                rectf.X = x + 480
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(intRow, 4).ToString.ToUpper, fntNormalText, Brushes.Black, rectf, sf)
                rectf.X = x + 550
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(intRow, 5).ToString.ToUpper, fntNormalText, Brushes.Black, rectf, sf)

                rectf = New Drawing.RectangleF(x, y, 120, 25)
                sf.Alignment = Drawing.StringAlignment.Far

                ' The 200 here matches intRectfYPosition, so changing one without the other puts
                ' column 3 off its row.
                rectf.Y = y + 200 + (intMaxRecorterOfPage1 * intCurrentRow)
                rectf.X = x + 300
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(intRow, 3).ToString, fntNormalText, Brushes.Black, rectf, sf)

                ' The cell is converted to Decimal implicitly. A non-numeric value throws, and the
                ' error goes to ActPrint_Click, so no document is saved.
                decTotalTaxableWages += C1FlexGrid1.Item(intRow, 3)

                intCurrentRow += 1

            Next

            ' Writes the subtotal for the last page, which the loop never reaches with 24 rows,
            ' including a page that holds a single row.
            rectf = New Drawing.RectangleF(x, y, 120, 25)
            sf.Alignment = Drawing.StringAlignment.Far
            rectf.X = x + 300
            rectf.Y = y + 755
            C1PdfDocument1.DrawString(FormatNumber(decTotalTaxableWages, 2), fntNormalText, Brushes.Black, rectf, sf)


        Finally
            ' Same hand-off as on page 1, so ActPrint_Click releases these after the save.
            m_PrintResources.AddRange(New IDisposable() {PrintImage, sf, fntNormalText, fntBoldText, fntOther})
        End Try

    End Sub


End Class
