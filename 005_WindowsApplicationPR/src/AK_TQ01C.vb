' Fills in a quarterly state unemployment-insurance report form for the current state, year and
' quarter, then renders it as a PDF over scanned page images. On load, the state's employer and
' employee rates are placed in text boxes first, and the wage and contribution figures are then
' computed from those text boxes. Many text boxes are used as stored values as well as display
' fields: later totals are parsed back from their text, and printing reads their text and their
' on-screen positions. Printing draws the main page from the form's fields and first grid. When
' the second grid has rows, it adds continuation pages that hold 24 rows each. The PDF is saved
' under the company folder, handed to StartAndWaitProcess, and deleted afterwards.
Imports System.IO
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports C1.Win.C1FlexGrid
Imports C1.C1Pdf
Imports C1.Win.C1Command

Partial Class AK_TQ01C

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub AK_TQ01C_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        ' Order matters: RetrieveInfomation parses TextBox26 and TextBox27 to compute the
        ' contributions, so the rates must be in those boxes before it runs, or Decimal.Parse
        ' would fail on empty text.
        RetrieveStateTaxesInformation()
        RetrieveInfomation()

    End Sub

    ''' <summary>
    ''' Works out the quarter's date range from g_Year and g_Quarter, fills the header and company
    ''' fields, counts employees for each month, and computes wages and contributions. It then loads
    ''' the employee rows and copies header values to the continuation tab when that grid has rows.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim fromDateTime As DateTime, toDateTime As DateTime
        Dim startDateTime As DateTime, endDateTime As DateTime, reportDateTime As DateTime
        Dim temp1Time As DateTime, temp2Time As DateTime

        Dim strState As String = g_strState
        Dim hashtable_Data As New Hashtable
        Dim intYear As String = g_Year
        Dim intQuarter As String = g_Quarter
        Dim decTax As Decimal
        Dim decWaived As Decimal

        TextBox29.Text = g_Year
        ' The first month of the quarter is 3*Q-2, so quarter 2 gives month 4 and fromDateTime is
        ' April 1; quarter 4 gives October 1.
        fromDateTime = New DateTime(Val(intYear), 3 * Val(intQuarter) - 2, 1)
        ' Steps to the quarter's third month, moves to the next month, and backs up one day, so
        ' quarter 2 gives June 1, then July 1, then June 30. This avoids building an invalid month
        ' 13 for quarter 4, because AddMonths rolls the year over.
        toDateTime = New DateTime(fromDateTime.Year, fromDateTime.Month + 2, 1).AddMonths(1).AddDays(-1)
        startDateTime = New DateTime(Val(intYear), 3 * Val(intQuarter) - 2, 1).AddMonths(3)
        ' The same idea shifted one month later gives the last day of the month after the quarter:
        ' for quarter 2, June 1 plus two months is August 1, minus one day is July 31.
        reportDateTime = New DateTime(fromDateTime.Year, fromDateTime.Month + 2, 1).AddMonths(2).AddDays(-1)

        TextBox1.Text = toDateTime.ToShortDateString()
        TextBox2.Text = reportDateTime.ToShortDateString()
        TextBox3.Text = GetStateID(strState, PR_StateIDType._SUIID)
        RetrieveCompanyInfomation(hashtable_Data)
        ' RetrieveCompanyInfomation fills the hashtable with integer keys 0 to 7; keys 0 to 4 each
        ' go into their own box.
        TextBox4.Text = hashtable_Data.Item(0)
        TextBox5.Text = hashtable_Data.Item(1)
        TextBox6.Text = hashtable_Data.Item(2)
        TextBox7.Text = hashtable_Data.Item(3)
        TextBox8.Text = hashtable_Data.Item(4)
        ' Keys 5, 6 and 7 are joined into one line shaped "a, b c".
        TextBox9.Text = hashtable_Data.Item(5) & ", " & hashtable_Data.Item(6) & " " & hashtable_Data.Item(7)

        ' The quarter is split into three whole-month windows, each counted separately. For
        ' quarter 2 these are Apr 1 to Apr 30, May 1 to May 31, and Jun 1 to Jun 30; the last
        ' window reuses toDateTime.
        temp1Time = fromDateTime
        temp2Time = New DateTime(fromDateTime.Year, fromDateTime.Month + 1, 1).AddDays(-1)
        TextBox10.Text = GetNumberOfEmployeesSubjecttoSUIForState(temp1Time, temp2Time, strState, 0)

        temp1Time = New DateTime(fromDateTime.Year, fromDateTime.Month + 1, 1)
        temp2Time = New DateTime(fromDateTime.Year, fromDateTime.Month + 2, 1).AddDays(-1)
        TextBox11.Text = GetNumberOfEmployeesSubjecttoSUIForState(temp1Time, temp2Time, strState, 0)

        temp1Time = New DateTime(fromDateTime.Year, fromDateTime.Month + 2, 1)
        temp2Time = toDateTime
        TextBox12.Text = GetNumberOfEmployeesSubjecttoSUIForState(temp1Time, temp2Time, strState, 0)

        ' This state setup amount is shown with no decimals and also passed to
        ' GetStateTaxableWagesForSUI, which uses it when working out taxable wages.
        decTax = GetStateSetupInfo(g_Year, strState, PR_StateInfoType._ExemptionFromWages)

        TextBox30.Text = FormatCurrency(decTax, 0)
        TextBox13.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(fromDateTime, toDateTime, strState), 2)
        TextBox15.Text = FormatNumber(GetStateTaxableWagesForSUI(fromDateTime, toDateTime, strState, decTax, Nothing), 2)
        ' The excess is total minus taxable, parsed back from the formatted text. For example,
        ' 50,000.00 total and 38,000.00 taxable give 12,000.00. Decimal.Parse accepts the group
        ' separators that FormatNumber inserts.
        TextBox14.Text = FormatNumber(Decimal.Parse(TextBox13.Text) - Decimal.Parse(TextBox15.Text), 2)

        ' Contributions are taxable wages times the percentage rate in the rate boxes. For
        ' example, 38,000.00 at 1.00 gives 380.00 for the employer share, and the next line
        ' applies the employee rate the same way.
        TextBox16.Text = FormatNumber(Decimal.Parse(TextBox15.Text) * Decimal.Parse(TextBox26.Text) / 100, 2)
        TextBox17.Text = FormatNumber(Decimal.Parse(TextBox15.Text) * Decimal.Parse(TextBox27.Text) / 100, 2)

        ' The total due is the sum of the two already-rounded shares. It is repeated in TextBox19,
        ' and total wages are repeated in TextBox20.
        TextBox18.Text = FormatNumber(Decimal.Parse(TextBox16.Text) + Decimal.Parse(TextBox17.Text), 2)
        TextBox19.Text = TextBox18.Text
        TextBox20.Text = TextBox13.Text

        AddEmployeeSUIInfo()

        ' The continuation-sheet header fields on the second tab are copied from the main page
        ' only when AddEmployeeSUIInfo left rows in C1FlexGrid2. The same check controls whether
        ' PrintReport adds continuation pages.
        If C1FlexGrid2.Rows.Count > 0 Then
            TextBox39.Text = FormatNumber(decTax, 0)
            TextBox40.Text = g_Year
            TextBox43.Text = TextBox1.Text
            TextBox42.Text = TextBox2.Text
            TextBox41.Text = TextBox3.Text
            TextBox45.Text = TextBox13.Text

        End If

        ' The date box beside the preparer fields gets today's date.
        TextBox22.Text = FormatDateTime(Now, DateFormat.ShortDate)

    End Sub

    ''' <summary>
    ''' Loads the state's employer and employee rates for g_Year into TextBox26 and TextBox27, and
    ''' their sum into TextBox28.
    ''' </summary>
    Private Sub RetrieveStateTaxesInformation()

        Dim decEmployerRate As Decimal
        Dim decEmployeeRate As Decimal

        ' FormatNumber returns text rounded to two places, and assigning it to a Decimal converts
        ' it back. The rate is therefore already rounded, for example 2.7049 becomes 2.70, before
        ' the combined rate is added.
        decEmployerRate = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, PR_StateTaxInfoMarried_Single._EmployerRates), 2)
        decEmployeeRate = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, PR_StateTaxInfoMarried_Single._EmployeeRates), 2)

        TextBox26.Text = FormatNumber(decEmployerRate, 2)
        TextBox27.Text = FormatNumber(decEmployeeRate, 2)
        TextBox28.Text = FormatNumber(decEmployerRate + decEmployeeRate, 2)

    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()

    End Sub


    ''' <summary>
    ''' Builds the PDF by drawing a full-page background image and then writing each field's text at
    ''' the field's own on-screen location. The location is scaled by width and height, so moving a
    ''' text box in the designer moves its printed position too.
    ''' </summary>
    Private Sub PrintReport()

        Dim myfont As New Font("Arial", 11)
        Dim stringFont As New Font("Arial", 9)

        ' The first tab is selected before reading positions from its controls; the continuation
        ' tab is selected later, before its controls are read.
        TabControl1.SelectedIndex = 0
        C1PdfDocument1.Clear()

        ' The file goes in a folder named by company ID under the database path and is deleted in
        ' the Finally block, so it only exists while this method runs.
        Dim pdffileName As String = g_strDatabasePath & g_strMyCompanyID & "\"
        Dim resultFile As String = pdffileName & "TQ01C.pdf"


        Dim initlocationX As Integer = 0
        Dim initlocationY As Integer = 0

        ' Scale factors that map form pixel coordinates onto the PDF page; every DrawString below
        ' multiplies Location.X by width and Location.Y by height.
        Dim width As Single = 0.725
        Dim height As Single = 0.715

        Dim reportRect As RectangleF
        reportRect = C1PdfDocument1.PageRectangle

        Dim stringFormatClass As New StringFormat
        Dim rectf As RectangleF
        Dim intStringWidth As Integer
        Dim intStringHeight As Integer
        Dim celloffset As Integer = 0
        Dim rowoffset As Integer = 0

        Dim Index As Integer
        Dim heightoffset As Integer

        Dim localReportFont As Font
        Dim localReportfontstyle As System.Drawing.FontStyle
        Dim printText() As String
        Dim txtString As String = ""
        Dim temptxt As String = ""

        Dim line As Integer = 0
        Dim image1 As Image = Nothing
        Dim image2 As Image = Nothing

        Try
            Dim rect As Rectangle = C1PictureBox1.Bounds
            Dim point As Point = rect.Location()

            ' When the panel is scrolled, child controls report shifted, even negative, locations.
            ' Resetting the scroll to the top makes the TextBox positions match the unscrolled
            ' layout that the scale factors assume.
            If point.Y < 0 Then
                Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            image1 = My.Resources.AK_TQ01C_26

            ' The scanned form image is stretched over the whole page first, so the text drawn
            ' afterwards appears on top of it.
            C1PdfDocument1.DrawImage(image1, C1PdfDocument1.PageRectangle)

            stringFormatClass.LineAlignment = StringAlignment.Center
            stringFormatClass.Alignment = StringAlignment.Near

            rectf = New RectangleF(initlocationX, initlocationY, 1000, 25)

            ' The year is nudged up 5 units; TextBox30 below keeps this Y and only changes X, so
            ' both print on the same line.
            rectf.Y = initlocationY + TextBox29.Location.Y * height - 5
            rectf.X = initlocationX + (TextBox29.Location.X) * width
            C1PdfDocument1.DrawString(TextBox29.Text, myfont, Brushes.Black, rectf, stringFormatClass)

            rectf.X = initlocationX + (TextBox30.Location.X) * width
            C1PdfDocument1.DrawString(TextBox30.Text, myfont, Brushes.Black, rectf, stringFormatClass)

            rectf.Y = initlocationY + TextBox1.Location.Y * height
            rectf.X = initlocationX + (TextBox1.Location.X) * width
            C1PdfDocument1.DrawString(TextBox1.Text, myfont, Brushes.Black, rectf, stringFormatClass)

            rectf.X = initlocationX + (TextBox2.Location.X) * width
            C1PdfDocument1.DrawString(TextBox2.Text, myfont, Brushes.Black, rectf, stringFormatClass)

            rectf.X = initlocationX + (TextBox3.Location.X) * width
            C1PdfDocument1.DrawString(TextBox3.Text, myfont, Brushes.Black, rectf, stringFormatClass)

            rectf.Y = initlocationY + TextBox4.Location.Y * height
            rectf.X = initlocationX + (TextBox4.Location.X) * width
            C1PdfDocument1.DrawString(TextBox4.Text, myfont, Brushes.Black, rectf, stringFormatClass)

            rectf.Y = initlocationY + TextBox5.Location.Y * height
            rectf.X = initlocationX + (TextBox5.Location.X) * width
            C1PdfDocument1.DrawString(TextBox5.Text, myfont, Brushes.Black, rectf, stringFormatClass)

            ' rectf.X is not reset here, so TextBox6 through TextBox9 print in TextBox5's column,
            ' each at its own Y.
            rectf.Y = initlocationY + TextBox6.Location.Y * height

            C1PdfDocument1.DrawString(TextBox6.Text, myfont, Brushes.Black, rectf, stringFormatClass)
            rectf.Y = initlocationY + TextBox7.Location.Y * height
            C1PdfDocument1.DrawString(TextBox7.Text, myfont, Brushes.Black, rectf, stringFormatClass)

            rectf.Y = initlocationY + TextBox8.Location.Y * height
            C1PdfDocument1.DrawString(TextBox8.Text, myfont, Brushes.Black, rectf, stringFormatClass)

            rectf.Y = initlocationY + TextBox9.Location.Y * height
            C1PdfDocument1.DrawString(TextBox9.Text, myfont, Brushes.Black, rectf, stringFormatClass)

            rectf.Y = initlocationY + TextBox10.Location.Y * height
            rectf.X = initlocationX + (TextBox10.Location.X) * width
            C1PdfDocument1.DrawString(TextBox10.Text, myfont, Brushes.Black, rectf, stringFormatClass)

            rectf.X = initlocationX + (TextBox11.Location.X) * width
            C1PdfDocument1.DrawString(TextBox11.Text, myfont, Brushes.Black, rectf, stringFormatClass)

            rectf.X = initlocationX + (TextBox12.Location.X) * width
            C1PdfDocument1.DrawString(TextBox12.Text, myfont, Brushes.Black, rectf, stringFormatClass)

            rectf.Y = initlocationY + TextBox26.Location.Y * height
            rectf.X = initlocationX + (TextBox26.Location.X) * width
            C1PdfDocument1.DrawString(TextBox26.Text, myfont, Brushes.Black, rectf, stringFormatClass)

            ' TextBox27 and TextBox28 reuse TextBox26's X, stacking the three rates in one column.
            rectf.Y = initlocationY + TextBox27.Location.Y * height
            C1PdfDocument1.DrawString(TextBox27.Text, myfont, Brushes.Black, rectf, stringFormatClass)

            rectf.Y = initlocationY + TextBox28.Location.Y * height
            C1PdfDocument1.DrawString(TextBox28.Text, myfont, Brushes.Black, rectf, stringFormatClass)

            ' The checkbox has no text of its own; an "x" is drawn at TextBox31's position when it
            ' is ticked.
            If CheckBox1.Checked = True Then

                rectf.Y = initlocationY + TextBox31.Location.Y * height
                rectf.X = initlocationX + (TextBox31.Location.X) * width
                C1PdfDocument1.DrawString("x", myfont, Brushes.Black, rectf, stringFormatClass)

            End If


            rectf.Y = initlocationY + TextBox25.Location.Y * height
            rectf.X = initlocationX + (TextBox25.Location.X) * width
            C1PdfDocument1.DrawString(TextBox25.Text, myfont, Brushes.Black, rectf, stringFormatClass)

            rectf.Y = initlocationY + TextBox21.Location.Y * height
            rectf.X = initlocationX + (TextBox21.Location.X) * width
            ' The preparer block below uses the smaller 9-point font.
            C1PdfDocument1.DrawString(TextBox21.Text, stringFont, Brushes.Black, rectf, stringFormatClass)

            rectf.X = initlocationX + (TextBox22.Location.X) * width
            C1PdfDocument1.DrawString(TextBox22.Text, stringFont, Brushes.Black, rectf, stringFormatClass)

            rectf.Y = initlocationY + TextBox23.Location.Y * height
            rectf.X = initlocationX + (TextBox23.Location.X) * width
            C1PdfDocument1.DrawString(TextBox23.Text, stringFont, Brushes.Black, rectf, stringFormatClass)


            rectf.X = initlocationX + (TextBox24.Location.X) * width
            ' Carriage returns and line feeds become spaces so a multi-line entry prints on the
            ' single 25-unit-high line.
            C1PdfDocument1.DrawString(TextBox24.Text.Replace(Chr(13), " ").Replace(Chr(10), " "), stringFont, Brushes.Black, rectf, stringFormatClass)

            ' Amounts use a narrower 80-unit box with far alignment, so numbers are
            ' right-justified against that box's right edge.
            rectf = New RectangleF(initlocationX, initlocationY, 80, 25)
            stringFormatClass.Alignment = StringAlignment.Far

            rectf.X = initlocationX + (TextBox13.Location.X) * width
            rectf.Y = initlocationY + TextBox13.Location.Y * height
            ' Each amount is re-parsed, formatted to two places and stripped of commas, so
            ' 12,345.60 prints as 12345.60. TextBox14 to TextBox20 below keep TextBox13's X and
            ' right edge.
            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(TextBox13.Text), 2).ToString.Replace(",", ""), myfont, Brushes.Black, rectf, stringFormatClass)

            rectf.Y = initlocationY + TextBox14.Location.Y * height
            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(TextBox14.Text), 2).ToString.Replace(",", ""), myfont, Brushes.Black, rectf, stringFormatClass)

            rectf.Y = initlocationY + TextBox15.Location.Y * height
            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(TextBox15.Text), 2).ToString.Replace(",", ""), myfont, Brushes.Black, rectf, stringFormatClass)

            rectf.Y = initlocationY + TextBox16.Location.Y * height
            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(TextBox16.Text), 2).ToString.Replace(",", ""), myfont, Brushes.Black, rectf, stringFormatClass)

            rectf.Y = initlocationY + TextBox17.Location.Y * height
            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(TextBox17.Text), 2).ToString.Replace(",", ""), myfont, Brushes.Black, rectf, stringFormatClass)

            rectf.Y = initlocationY + TextBox18.Location.Y * height
            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(TextBox18.Text), 2).ToString.Replace(",", ""), myfont, Brushes.Black, rectf, stringFormatClass)

            rectf.Y = initlocationY + TextBox19.Location.Y * height
            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(TextBox19.Text), 2).ToString.Replace(",", ""), myfont, Brushes.Black, rectf, stringFormatClass)

            rectf.Y = initlocationY + TextBox20.Location.Y * height
            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(TextBox20.Text), 2).ToString.Replace(",", ""), myfont, Brushes.Black, rectf, stringFormatClass)

            ' Each row of the first grid prints 16 units below the previous one, starting at the
            ' row of TextBox32 to TextBox38, with no page break; grid column 0 is not printed.
            If C1FlexGrid1.Rows.Count > 0 Then

                Dim count As Integer = 0
                Dim page As Integer = 1
                Dim rowheight As Integer = 16
                For i As Integer = 0 To C1FlexGrid1.Rows.Count - 1

                    rectf = New RectangleF(initlocationX, initlocationY, 1000, 25)

                    stringFormatClass.LineAlignment = StringAlignment.Center
                    stringFormatClass.Alignment = StringAlignment.Near

                    ' count equals i here, so row 3 lands 48 units below TextBox32's Y.
                    rectf.Y = initlocationY + TextBox32.Location.Y * height + (rowheight * count)
                    rectf.X = initlocationX + (TextBox32.Location.X) * width
                    C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 1).ToString, myfont, Brushes.Black, rectf, stringFormatClass)


                    rectf.X = initlocationX + (TextBox33.Location.X) * width
                    C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 2).ToString, myfont, Brushes.Black, rectf, stringFormatClass)

                    rectf.X = initlocationX + (TextBox34.Location.X) * width
                    C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 3).ToString, myfont, Brushes.Black, rectf, stringFormatClass)

                    rectf.X = initlocationX + (TextBox35.Location.X) * width
                    C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 4).ToString, myfont, Brushes.Black, rectf, stringFormatClass)

                    rectf.X = initlocationX + (TextBox37.Location.X) * width
                    C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 6).ToString, myfont, Brushes.Black, rectf, stringFormatClass)

                    rectf.X = initlocationX + (TextBox38.Location.X) * width
                    C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 7).ToString, myfont, Brushes.Black, rectf, stringFormatClass)

                    rectf = New RectangleF(initlocationX, initlocationY, 100, 25)

                    stringFormatClass.Alignment = StringAlignment.Far

                    rectf.Y = initlocationY + TextBox36.Location.Y * height + (rowheight * count)
                    rectf.X = initlocationX + (TextBox36.Location.X) * width
                    ' Column 5 is the only right-aligned column in this grid, formatted to two
                    ' places without commas in a 100-unit box.
                    C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1.Item(i, 5), 2).ToString.Replace(",", ""), myfont, Brushes.Black, rectf, stringFormatClass)

                    count = count + 1

                Next

            End If

            ' Continuation pages are produced only when the second grid has rows, matching the
            ' check in RetrieveInfomation.
            If C1FlexGrid2.Rows.Count > 0 Then
                Dim rectC1Pic As Rectangle = C1PictureBox2.Bounds
                Dim pointC1Pic As Point = rectC1Pic.Location()
                If (pointC1Pic.Y < 0) Then
                    Panel2.AutoScrollPosition = New Point(0, 0)
                End If

                ' Switching to the second tab and resetting Panel2's scroll has the same purpose
                ' as for the first page: the TextBox40 to TextBox50 locations must reflect the
                ' unscrolled layout.
                TabControl1.SelectedIndex = 1
                C1PdfDocument1.NewPage()

                image2 = My.Resources.TQ01C_Continuation_Sheet

                C1PdfDocument1.DrawImage(image2, C1PdfDocument1.PageRectangle)
                stringFormatClass.LineAlignment = StringAlignment.Center
                stringFormatClass.Alignment = StringAlignment.Near

                rectf = New RectangleF(initlocationX, initlocationY, 1000, 25)
                rectf.Y = initlocationY + TextBox40.Location.Y * height
                rectf.X = initlocationX + (TextBox40.Location.X) * width
                C1PdfDocument1.DrawString(TextBox40.Text, myfont, Brushes.Black, rectf, stringFormatClass)

                rectf.X = initlocationX + (TextBox39.Location.X) * width
                C1PdfDocument1.DrawString(TextBox39.Text, myfont, Brushes.Black, rectf, stringFormatClass)

                rectf.Y = initlocationY + TextBox43.Location.Y * height
                rectf.X = initlocationX + (TextBox43.Location.X) * width
                C1PdfDocument1.DrawString(TextBox43.Text, myfont, Brushes.Black, rectf, stringFormatClass)

                rectf.X = initlocationX + (TextBox42.Location.X) * width
                C1PdfDocument1.DrawString(TextBox42.Text, myfont, Brushes.Black, rectf, stringFormatClass)

                rectf.X = initlocationX + (TextBox41.Location.X) * width
                C1PdfDocument1.DrawString(TextBox41.Text, myfont, Brushes.Black, rectf, stringFormatClass)

                rectf.Y = initlocationY + TextBox44.Location.Y * height
                rectf.X = initlocationX + (TextBox44.Location.X) * width
                C1PdfDocument1.DrawString(TextBox44.Text, myfont, Brushes.Black, rectf, stringFormatClass)

                rectf.X = initlocationX + (TextBox45.Location.X) * width
                ' The header amount follows the same comma-free two-place format as the main page
                ' amounts.
                C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(TextBox45.Text), 2).ToString.Replace(",", ""), myfont, Brushes.Black, rectf, stringFormatClass)

                Dim counter As Integer = 0
                Dim PAGE As Integer = 1
                Dim rowheight1 As Integer = 20

                ' Rows are 20 units apart, and a page holds 24 rows (counter 0 to 23). With 30
                ' rows, rows 0 to 23 go on the first continuation page and rows 24 to 29 on a
                ' second page.
                For i As Integer = 0 To C1FlexGrid2.Rows.Count - 1
                    ' On reaching 24 rows, a fresh page gets the same background and a repeat of
                    ' the header fields before counter restarts at 0. A header change must be made
                    ' both here and above.
                    If counter = 24 Then

                        C1PdfDocument1.NewPage()
                        C1PdfDocument1.DrawImage(image2, C1PdfDocument1.PageRectangle)

                        rectf = New RectangleF(initlocationX, initlocationY, 1000, 25)
                        stringFormatClass.LineAlignment = StringAlignment.Center
                        stringFormatClass.Alignment = StringAlignment.Near

                        rectf.Y = initlocationY + TextBox40.Location.Y * height
                        rectf.X = initlocationX + (TextBox40.Location.X) * width
                        C1PdfDocument1.DrawString(TextBox40.Text, myfont, Brushes.Black, rectf, stringFormatClass)

                        rectf.X = initlocationX + (TextBox39.Location.X) * width
                        C1PdfDocument1.DrawString(TextBox39.Text, myfont, Brushes.Black, rectf, stringFormatClass)

                        rectf.Y = initlocationY + TextBox43.Location.Y * height
                        rectf.X = initlocationX + (TextBox43.Location.X) * width
                        C1PdfDocument1.DrawString(TextBox43.Text, myfont, Brushes.Black, rectf, stringFormatClass)

                        rectf.X = initlocationX + (TextBox42.Location.X) * width
                        C1PdfDocument1.DrawString(TextBox42.Text, myfont, Brushes.Black, rectf, stringFormatClass)

                        rectf.X = initlocationX + (TextBox41.Location.X) * width
                        C1PdfDocument1.DrawString(TextBox41.Text, myfont, Brushes.Black, rectf, stringFormatClass)

                        rectf.Y = initlocationY + TextBox44.Location.Y * height
                        rectf.X = initlocationX + (TextBox44.Location.X) * width
                        C1PdfDocument1.DrawString(TextBox44.Text, myfont, Brushes.Black, rectf, stringFormatClass)

                        rectf.X = initlocationX + (TextBox45.Location.X) * width
                        C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(TextBox45.Text), 2).ToString.Replace(",", ""), myfont, Brushes.Black, rectf, stringFormatClass)

                        counter = 0

                    End If

                    rectf = New RectangleF(initlocationX, initlocationY, 1000, 25)

                    stringFormatClass.LineAlignment = StringAlignment.Center
                    stringFormatClass.Alignment = StringAlignment.Near

                    rectf.Y = initlocationY + TextBox50.Location.Y * height + (rowheight1 * counter)
                    rectf.X = initlocationX + (TextBox50.Location.X) * width
                    C1PdfDocument1.DrawString(C1FlexGrid2.Item(i, 1).ToString, myfont, Brushes.Black, rectf, stringFormatClass)

                    rectf.X = initlocationX + (TextBox49.Location.X) * width
                    ' Columns 2, 3 and 4 are upper-cased and joined as "A, B C" in the single name
                    ' position at TextBox49.
                    C1PdfDocument1.DrawString(C1FlexGrid2.Item(i, 2).ToString.ToUpper & ", " & C1FlexGrid2.Item(i, 3).ToString.ToUpper & " " & C1FlexGrid2.Item(i, 4).ToString.ToUpper, myfont, Brushes.Black, rectf, stringFormatClass)

                    rectf.X = initlocationX + (TextBox47.Location.X) * width
                    C1PdfDocument1.DrawString(C1FlexGrid2.Item(i, 6).ToString, myfont, Brushes.Black, rectf, stringFormatClass)

                    rectf.X = initlocationX + (TextBox46.Location.X) * width
                    C1PdfDocument1.DrawString(C1FlexGrid2.Item(i, 7).ToString, myfont, Brushes.Black, rectf, stringFormatClass)


                    rectf = New RectangleF(initlocationX, initlocationY, 98, 25)

                    stringFormatClass.Alignment = StringAlignment.Far

                    rectf.Y = initlocationY + TextBox48.Location.Y * height + (rowheight1 * counter)
                    rectf.X = initlocationX + (TextBox48.Location.X) * width
                    ' The amount column is right-aligned in a 98-unit box and printed to two
                    ' places without commas.
                    C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid2.Item(i, 5), 2).ToString.Replace(",", ""), myfont, Brushes.Black, rectf, stringFormatClass)

                    counter = counter + 1

                Next

            End If

            ' Saving happens only after every page is drawn; StartAndWaitProcess must finish with
            ' the file before the Finally block deletes it.
            C1PdfDocument1.Save(resultFile)
            StartAndWaitProcess(resultFile)
        Catch ex As Exception
            ' Any exception, such as a non-numeric amount box failing Decimal.Parse or a failed
            ' save, ends printing with a message, and no file is saved.
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
        Finally
            ' Runs on success and on error; the File.Exists check skips the delete when saving
            ' never happened. The images, fonts and string format created here are released as
            ' well.
            If File.Exists(resultFile) Then My.Computer.FileSystem.DeleteFile(resultFile)
            If image1 IsNot Nothing Then image1.Dispose()
            If image2 IsNot Nothing Then image2.Dispose()
            myfont.Dispose()
            stringFont.Dispose()
            stringFormatClass.Dispose()
        End Try
    End Sub

End Class
