' Fills in a two-page quarterly state withholding return and prints it to a temporary PDF. On
' load, it collects company and preparer details plus the quarter's employee count, subject wages
' and deposits. The liability figures are then computed for the schedule chosen in ComboBox1, and
' the screen fields are drawn over page images into a PDF. The quarter comes from the globals
' g_Year and g_Quarter, and retrieval and calculation both derive the same first-to-last-day date
' range from them. myTaxLiabilityTextBoxArray is shared state: indices 0 and 7 are set once at
' load, the others are rewritten on each schedule change, and index 8 depends on index 7 already
' holding the deposit total.
Imports C1.C1Pdf
Imports C1.C1Report
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1BarCode

Imports System.IO

Partial Class AZ_A1_QRT
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Runs once when the form opens; the order of steps matters because selecting a combo item at
    ''' the end triggers the first calculation, which needs the arrays and the retrieved values.
    ''' </summary>
    Private Sub AZ_A1_QRT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        ' Nine liability fields in form order: index 0 holds subject wages, 1 to 6 the computed
        ' liability amounts, 7 the deposits paid and 8 the liability less deposits.
        myTaxLiabilityTextBoxArray = New TextBox() {TextBox9, TextBox10, TextBox11, TextBox12, TextBox13, TextBox14, TextBox15, TextBox16, TextBox17}

        ' One of three parallel 32-entry arrays for the daily schedule on page two; PrintReport
        ' walks all three with the same index, so each must keep exactly 32 boxes in the order
        ' listed here.
        myTextBoxArray1 = New TextBox() {TextBox59, TextBox28, TextBox29, TextBox30, TextBox31, TextBox32, TextBox33, TextBox34, TextBox35, TextBox36, TextBox37, TextBox38, _
                                         TextBox39, TextBox40, TextBox41, TextBox42, TextBox43, TextBox44, TextBox45, TextBox46, TextBox47, TextBox48, TextBox49, TextBox50, _
                                         TextBox51, TextBox52, TextBox53, TextBox54, TextBox55, TextBox56, TextBox57, TextBox58}

        myTextBoxArray2 = New TextBox() {TextBox91, TextBox60, TextBox61, TextBox62, TextBox63, TextBox64, TextBox65, TextBox66, TextBox67, TextBox68, TextBox69, TextBox70, _
                                         TextBox71, TextBox72, TextBox73, TextBox74, TextBox75, TextBox76, TextBox77, TextBox78, TextBox79, TextBox80, TextBox81, TextBox82, _
                                         TextBox83, TextBox84, TextBox85, TextBox86, TextBox87, TextBox88, TextBox89, TextBox90}

        myTextBoxArray3 = New TextBox() {TextBox123, TextBox92, TextBox93, TextBox94, TextBox95, TextBox96, TextBox97, TextBox98, TextBox99, TextBox100, TextBox101, TextBox102, _
                                         TextBox103, TextBox104, TextBox105, TextBox106, TextBox107, TextBox108, TextBox109, TextBox110, TextBox111, TextBox112, TextBox113, TextBox114, _
                                         TextBox115, TextBox116, TextBox117, TextBox118, TextBox119, TextBox120, TextBox121, TextBox122}

        ' Must run before the combo box is filled, because the selection below starts the
        ' calculation that subtracts the deposit total this call writes into index 7.
        Call RetrieveInfomation()

        ComboBox1.Items.Clear()
        For Each item As Object In listTaxLiability
            ComboBox1.Items.Add(item)
        Next
        ' The list was just cleared, so this moves the index from -1 to 0, raises
        ' SelectedIndexChanged and runs the first calculation; listTaxLiability needs at least one
        ' item or this assignment throws.
        ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub RetrieveInfomation()
        'Company infomation
        Dim CompanyInfomationTable As New Hashtable()
        ' The helper fills the table under integer keys, which the lines below read by position.
        RetrieveCompanyInfomation(CompanyInfomationTable)

        TextBox1.Text = CompanyInfomationTable.Item(0) 'net singal employamerID
        TextBox4.Text = CompanyInfomationTable.Item(1) 'CompanyName
        ' Uses entry 4 when entry 3 is an empty string.
        If CompanyInfomationTable.Item(3).ToString.Length > 0 Then TextBox5.Text = CompanyInfomationTable.Item(3) Else TextBox5.Text = CompanyInfomationTable.Item(4) 'Dba

        ' The three address parts are joined with single spaces into one line.
        TextBox6.Text = CompanyInfomationTable.Item(5) & " " & CompanyInfomationTable.Item(6) & " " & CompanyInfomationTable.Item(7)  'Address
        TextBox7.Text = CompanyInfomationTable.Item(8) 'Pin Code

        'Preparer infomation
        Dim PreparerTable As New Hashtable()
        RetrievePreparerInformation(PreparerTable)

        TextBox22.Text = PreparerTable.Item(13) 'Company Contact Name
        TextBox21.Text = PreparerTable.Item(15) 'Company Contact Phone
        TextBox131.Text = PreparerTable.Item(16) 'Company COntact Phone Ext.

        ' Same fallback as above: entry 4 is used when entry 3 is empty.
        If PreparerTable.Item(3).ToString.Length > 0 Then TextBox129.Text = PreparerTable.Item(3) Else TextBox129.Text = PreparerTable.Item(4) 'Company Contact Email
        TextBox24.Text = PreparerTable.Item(5) 'Company Contact Address
        TextBox128.Text = PreparerTable.Item(23) 'Company Contact Pin Code
        TextBox25.Text = PreparerTable.Item(24) 'Company Contact Date

        ' Page two repeats the employer name and number, so they are copied from the page-one
        ' boxes.
        TextBox26.Text = TextBox4.Text 'Legal Employer Name
        TextBox27.Text = TextBox1.Text 'Signal Employer Number

        Dim strMyState As String = g_strState
        Dim strMyYear As String = g_Year
        Dim strMyQuarter As String = g_Quarter

        Dim fgTaxesPaid As Decimal = 0.0

        ' Quarter start is month 3Q-2, so quarter 2 gives April 1 and quarter 4 gives October 1.
        Dim dtmConvertedFromDate As DateTime = New DateTime(CType(Val(strMyYear), Integer), CType(3 * Val(strMyQuarter) - 2, Integer), 1)
        ' First day of the quarter's last month (April 1 becomes June 1); Month + 2 stays within
        ' 12 for quarters 1 to 4.
        Dim dtmConverdedToDate As DateTime = New DateTime(dtmConvertedFromDate.Year, dtmConvertedFromDate.Month + 2, 1)

        Dim dtmNextMonthEndDate As DateTime = dtmConverdedToDate.AddMonths(1)
        ' One month forward and one day back gives the quarter's last day, e.g. June 1 to July 1
        ' to June 30, without hard-coding month lengths.
        Dim dtmToDate As DateTime = dtmNextMonthEndDate.AddDays(-1)

        '1
        TextBox8.Text = GetNumberOfEmployeesSubjecttoSWTForState(dtmConvertedFromDate, dtmToDate, strMyState)

        '2
        fgTaxesPaid = GetStateTotalSubjectWagesSWTPaid(dtmConvertedFromDate, dtmToDate, strMyState)
        ' Subject wages are shown with two decimals.
        myTaxLiabilityTextBoxArray(0).Text = FormatNumber(fgTaxesPaid, 2)

        '8
        myTaxLiabilityTextBoxArray(7).Text = GetTaxesDepositPaid(CType(strMyYear, Integer), dtmConvertedFromDate, _
                                               dtmToDate, PR_Subject._SWT, strMyState, 0)
    End Sub

    ''' <summary>
    ''' Rebuilds the liability fields for the schedule selected in ComboBox1 over the same quarter
    ''' range as RetrieveInfomation, and echoes quarter and year into TextBox2 and TextBox3 for page
    ''' one.
    ''' </summary>
    Private Sub CalculateTaxLiability()
        Dim strMyState As String = g_strState
        Dim strMyYear As String = g_Year
        Dim strMyQuarter As String
        Dim dtmConvertedFromDate As DateTime
        Dim dtmConverdedToDate As DateTime
        Dim j As Integer
        Dim fgTaxesPaid As Decimal
        Dim fgQuarterAmount As Decimal

        strMyQuarter = g_Quarter
        TextBox2.Text = strMyQuarter
        TextBox3.Text = strMyYear

        fgQuarterAmount = 0.0

        dtmConvertedFromDate = New DateTime(CType(Val(strMyYear), Integer), _
                          CType(3 * Val(strMyQuarter) - 2, Integer), 1)
        Dim dtmNextMonthEndDate As DateTime
        Dim dtmToDate As DateTime
        dtmConverdedToDate = New DateTime(dtmConvertedFromDate.Year, dtmConvertedFromDate.Month + 2, 1)

        dtmNextMonthEndDate = dtmConverdedToDate.AddMonths(1)
        dtmToDate = dtmNextMonthEndDate.AddDays(-1)

        fgTaxesPaid = 0.0 ' initial value before calculation
        ' Cleared first so that only the daily branch leaves it checked; PrintReport uses it to
        ' decide whether to mark the daily box and print the three 32-row grids.
        CheckBox4.Checked = False

        Select Case ComboBox1.SelectedIndex
            Case 0 'Month 1
                ' One total for the whole quarter range, shown both as the month-one amount and as
                ' the total in index 6.
                fgTaxesPaid = GetStateDeductionAmountExept1099ForAllEmployees(dtmConvertedFromDate, dtmToDate, strMyState, PR_DeductionDefault._StateWT)
                myTaxLiabilityTextBoxArray(1).Text = FormatNumber(fgTaxesPaid, 2)

                myTaxLiabilityTextBoxArray(6).Text = FormatNumber(fgTaxesPaid, 2)
                ' Balance is the total less the deposit text in index 7, read back as a number
                ' with Val.
                myTaxLiabilityTextBoxArray(8).Text = FormatNumber(fgTaxesPaid - Val(myTaxLiabilityTextBoxArray(7).Text), 2)

            ' Splits the quarter into its three calendar months and writes them to indices 2, 3
            ' and 4.
            Case 1 'Quarter
                Dim myLastDayOfMonth As Integer = 0
                For j = 1 To 3
                    fgTaxesPaid = 0.0 ' initial value before calculation
                    If j = 1 Then
                        ' The first month runs from the quarter start to that month's own last
                        ' day.
                        myLastDayOfMonth = DateTime.DaysInMonth(dtmConvertedFromDate.Year, dtmConvertedFromDate.Month)
                        dtmToDate = New DateTime(dtmConvertedFromDate.Year, dtmConvertedFromDate.Month, myLastDayOfMonth)
                    Else
                        ' dtmConvertedFromDate is moved forward on each later pass, so for quarter
                        ' 3 the ranges are July 1–31, then August 1–31, then September 1–30.
                        dtmNextMonthEndDate = New DateTime(dtmConvertedFromDate.Year, dtmConvertedFromDate.Month, 1)
                        dtmConvertedFromDate = dtmNextMonthEndDate.AddMonths(1)

                        myLastDayOfMonth = DateTime.DaysInMonth(dtmConvertedFromDate.Year, dtmConvertedFromDate.Month)
                        dtmToDate = New DateTime(dtmConvertedFromDate.Year, dtmConvertedFromDate.Month, myLastDayOfMonth)
                    End If

                    fgTaxesPaid = GetStateDeductionAmountExept1099ForAllEmployees(dtmConvertedFromDate, dtmToDate, strMyState, PR_DeductionDefault._StateWT)
                    ' j + 1 maps months 1 to 3 onto indices 2 to 4.
                    myTaxLiabilityTextBoxArray(j + 1).Text = FormatNumber(fgTaxesPaid, 2)
                    fgQuarterAmount += fgTaxesPaid
                Next

                ' The sum of the three months fills both index 5 and the total in index 6.
                myTaxLiabilityTextBoxArray(5).Text = FormatNumber(fgQuarterAmount, 2)
                myTaxLiabilityTextBoxArray(6).Text = FormatNumber(fgQuarterAmount, 2)
                myTaxLiabilityTextBoxArray(8).Text = FormatNumber(fgQuarterAmount - Val(myTaxLiabilityTextBoxArray(7).Text), 2)
            Case 2 'daily
                ' Daily schedule: the checkbox marks it on the form, and the daily grids are
                ' filled by CalculateDailyTaxLiability.
                CheckBox4.Checked = True
                Call CalculateDailyTaxLiability()
        End Select
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub

    ''' <summary>
    ''' Draws every filled field at its on-screen position over the two page images, saves the PDF,
    ''' hands it to StartAndWaitProcess and then deletes it.
    ''' </summary>
    Private Sub PrintReport()
        ' Shows the tab holding page one's controls; the second tab is shown before page two is
        ' drawn.
        TabControl1.SelectedIndex = 0
        Dim strFilePath As String
        Dim x, y As Single
        Dim myFont As New Drawing.Font(FONT_8, 11.0)
        Dim myFont2 As New Drawing.Font(FONT_8, 9.0)

        'remove the focus off the picture box
        C1PictureBox1.Focus()

        ' Empties the document so repeated prints start from a blank page.
        C1PdfDocument1.Clear()

        Dim fullPDFPath As String
        strFilePath = g_strDatabasePath & g_strMyCompanyID & "\PDF_Forms\"
        ' Target is the company's PDF_Forms folder under the database path plus the FULL_PATH
        ' name.
        fullPDFPath = strFilePath & FULL_PATH

        Dim xOffset As Integer = 0
        Dim yOffset As Integer = 0
        ' Scale factors turn a control's form position into page coordinates, so moving a control
        ' moves its printed text; e.g. a box at X=400, Y=200 prints at 290, 142.
        x = 0.725
        y = 0.71

        Dim rect As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat
        Try
            Dim pageImage As Image = My.Resources._18_AZ_A1_QRT_1
            ' The page image is stretched to fill the whole page before any text is drawn over it.
            C1PdfDocument1.DrawImage(pageImage, C1PdfDocument1.PageRectangle)

            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            ' A wide rectangle keeps text from being clipped; with centered line alignment, text
            ' sits 12.5 units below the control's scaled top.
            rect = New RectangleF(xOffset, yOffset, 1000, 25)

            rect.Y = yOffset + TextBox1.Location.Y * y
            rect.X = xOffset + TextBox1.Location.X * x
            C1PdfDocument1.DrawString(TextBox1.Text, myFont, Drawing.Brushes.Black, rect, sf)

            rect.X = xOffset + TextBox2.Location.X * x
            rect.Y = yOffset + TextBox2.Location.Y * y
            C1PdfDocument1.DrawString(TextBox2.Text, myFont, Drawing.Brushes.Black, rect, sf)

            ' Keeps TextBox2's Y, so the year prints on the same row as the quarter.
            rect.X = xOffset + TextBox3.Location.X * x
            C1PdfDocument1.DrawString(TextBox3.Text, myFont, Drawing.Brushes.Black, rect, sf)

            rect.X = xOffset + TextBox4.Location.X * x
            rect.Y = yOffset + TextBox4.Location.Y * y
            C1PdfDocument1.DrawString(TextBox4.Text, myFont, Drawing.Brushes.Black, rect, sf)

            rect.Y = yOffset + TextBox5.Location.Y * y
            C1PdfDocument1.DrawString(TextBox5.Text, myFont, Drawing.Brushes.Black, rect, sf)

            rect.Y = yOffset + TextBox6.Location.Y * y
            C1PdfDocument1.DrawString(TextBox6.Text, myFont, Drawing.Brushes.Black, rect, sf)

            rect.Y = yOffset + TextBox7.Location.Y * y
            C1PdfDocument1.DrawString(TextBox7.Text, myFont, Drawing.Brushes.Black, rect, sf)

            'Checkbox
            If CheckBox1.Checked Then
                ' A checked box is printed as an X at the checkbox's scaled position; unchecked
                ' boxes print nothing.
                rect.Y = yOffset + CheckBox1.Location.Y * y
                rect.X = xOffset + CheckBox1.Location.X * x
                C1PdfDocument1.DrawString("X", myFont, Drawing.Brushes.Black, rect, sf)
            End If

            If CheckBox2.Checked Then
                rect.Y = yOffset + CheckBox2.Location.Y * y
                rect.X = xOffset + CheckBox2.Location.X * x
                C1PdfDocument1.DrawString("X", myFont, Drawing.Brushes.Black, rect, sf)
            End If

            If CheckBox3.Checked Then
                rect.Y = yOffset + CheckBox3.Location.Y * y
                rect.X = xOffset + CheckBox3.Location.X * x
                C1PdfDocument1.DrawString("X", myFont, Drawing.Brushes.Black, rect, sf)
            End If

            rect.Y = yOffset + TextBox130.Location.Y * y
            rect.X = xOffset + TextBox130.Location.X * x
            C1PdfDocument1.DrawString(TextBox130.Text, myFont, Drawing.Brushes.Black, rect, sf)


            rect.Y = yOffset + TextBox8.Location.Y * y
            rect.X = xOffset + TextBox8.Location.X * x
            C1PdfDocument1.DrawString(TextBox8.Text, myFont, Drawing.Brushes.Black, rect, sf)

            ' Fields without a new Y assignment below reuse the previous row's Y and differ only
            ' in X.
            rect.X = xOffset + TextBox18.Location.X * x
            rect.Y = yOffset + TextBox18.Location.Y * y
            C1PdfDocument1.DrawString(TextBox18.Text, myFont, Drawing.Brushes.Black, rect, sf)

            rect.X = xOffset + TextBox19.Location.X * x
            C1PdfDocument1.DrawString(TextBox19.Text, myFont, Drawing.Brushes.Black, rect, sf)

            rect.X = xOffset + TextBox20.Location.X * x
            rect.Y = yOffset + TextBox20.Location.Y * y
            C1PdfDocument1.DrawString(TextBox20.Text, myFont, Drawing.Brushes.Black, rect, sf)

            rect.X = xOffset + TextBox21.Location.X * x
            C1PdfDocument1.DrawString(TextBox21.Text, myFont, Drawing.Brushes.Black, rect, sf)

            rect.X = xOffset + TextBox22.Location.X * x
            rect.Y = yOffset + TextBox22.Location.Y * y
            C1PdfDocument1.DrawString(TextBox22.Text, myFont, Drawing.Brushes.Black, rect, sf)

            rect.X = xOffset + TextBox23.Location.X * x
            C1PdfDocument1.DrawString(TextBox23.Text, myFont, Drawing.Brushes.Black, rect, sf)

            rect.Y = yOffset + TextBox129.Location.Y * y
            rect.X = xOffset + TextBox129.Location.X * x
            C1PdfDocument1.DrawString(TextBox129.Text, myFont, Drawing.Brushes.Black, rect, sf)

            rect.X = xOffset + TextBox131.Location.X * x
            C1PdfDocument1.DrawString(TextBox131.Text, myFont, Drawing.Brushes.Black, rect, sf)

            rect.X = xOffset + TextBox24.Location.X * x
            rect.Y = yOffset + TextBox24.Location.Y * y
            C1PdfDocument1.DrawString(TextBox24.Text, myFont, Drawing.Brushes.Black, rect, sf)

            rect.X = xOffset + TextBox128.Location.X * x
            C1PdfDocument1.DrawString(TextBox128.Text, myFont, Drawing.Brushes.Black, rect, sf)

            rect.X = xOffset + TextBox25.Location.X * x
            C1PdfDocument1.DrawString(TextBox25.Text, myFont, Drawing.Brushes.Black, rect, sf)

            'Checkbox
            If CheckBox4.Checked Then
                rect.Y = yOffset + CheckBox4.Location.Y * y
                rect.X = xOffset + CheckBox4.Location.X * x
                C1PdfDocument1.DrawString("X", myFont, Drawing.Brushes.Black, rect, sf)
            End If


            ' Amounts are right-aligned in a narrower 100-unit box so their digits line up at the
            ' right edge.
            rect = New RectangleF(xOffset, yOffset, 100, 25)
            sf.Alignment = StringAlignment.Far

            For i As Integer = 0 To 8
                ' Empty boxes are skipped, which also keeps Double.Parse from seeing an empty
                ' string.
                If myTaxLiabilityTextBoxArray(i).TextLength > 0 Then
                    ' Moved 10 units left, so the right-aligned figure ends 90 units past the
                    ' box's scaled left edge.
                    rect.X = xOffset + myTaxLiabilityTextBoxArray(i).Location.X * x - 10
                    rect.Y = yOffset + myTaxLiabilityTextBoxArray(i).Location.Y * y

                    ' Reparses the text and reformats it to two decimals without a currency sign;
                    ' non-numeric text throws and ends in the Catch below.
                    C1PdfDocument1.DrawString(FormatNumber(Double.Parse(myTaxLiabilityTextBoxArray(i).Text), 2).ToString.Replace("$", ""), myFont, Drawing.Brushes.Black, rect, sf)
                End If
            Next

            TabControl1.SelectedIndex = 1
            ' Everything from here on is drawn on the second page.
            C1PdfDocument1.NewPage()

            pageImage = My.Resources._18_AZ_A1_QRT_2
            C1PdfDocument1.DrawImage(pageImage, C1PdfDocument1.PageRectangle)

            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            ' Back to left alignment and the wide rectangle for page two's text fields.
            rect = New RectangleF(xOffset, yOffset, 1000, 25)

            rect.X = xOffset + TextBox26.Location.X * x
            rect.Y = yOffset + TextBox26.Location.Y * y
            C1PdfDocument1.DrawString(TextBox26.Text, myFont, Drawing.Brushes.Black, rect, sf)

            rect.X = xOffset + TextBox27.Location.X * x
            C1PdfDocument1.DrawString(TextBox27.Text, myFont, Drawing.Brushes.Black, rect, sf)

            rect.Y = yOffset + TextBox124.Location.Y * y
            rect.X = xOffset + TextBox124.Location.X * x
            C1PdfDocument1.DrawString(TextBox124.Text, myFont, Drawing.Brushes.Black, rect, sf)

            rect.Y = yOffset + TextBox125.Location.Y * y
            C1PdfDocument1.DrawString(TextBox125.Text, myFont, Drawing.Brushes.Black, rect, sf)

            rect.Y = yOffset + TextBox126.Location.Y * y
            C1PdfDocument1.DrawString(TextBox126.Text, myFont, Drawing.Brushes.Black, rect, sf)

            'Checkbox
            If CheckBox7.Checked Then
                rect.Y = yOffset + CheckBox7.Location.Y * y
                rect.X = xOffset + CheckBox7.Location.X * x
                C1PdfDocument1.DrawString("X", myFont, Drawing.Brushes.Black, rect, sf)
            End If

            If CheckBox8.Checked Then
                rect.Y = yOffset + CheckBox8.Location.Y * y
                rect.X = xOffset + CheckBox8.Location.X * x
                C1PdfDocument1.DrawString("X", myFont, Drawing.Brushes.Black, rect, sf)
            End If

            If CheckBox9.Checked Then
                rect.Y = yOffset + CheckBox9.Location.Y * y
                rect.X = xOffset + CheckBox9.Location.X * x
                C1PdfDocument1.DrawString("X", myFont, Drawing.Brushes.Black, rect, sf)
            End If

            If CheckBox10.Checked Then
                rect.Y = yOffset + CheckBox10.Location.Y * y
                rect.X = xOffset + CheckBox10.Location.X * x
                C1PdfDocument1.DrawString("X", myFont, Drawing.Brushes.Black, rect, sf)
            End If

            If CheckBox11.Checked Then
                rect.Y = yOffset + CheckBox11.Location.Y * y
                rect.X = xOffset + CheckBox11.Location.X * x
                C1PdfDocument1.DrawString("X", myFont, Drawing.Brushes.Black, rect, sf)
            End If

            If CheckBox12.Checked Then
                rect.Y = yOffset + CheckBox12.Location.Y * y
                rect.X = xOffset + CheckBox12.Location.X * x
                C1PdfDocument1.DrawString("X", myFont, Drawing.Brushes.Black, rect, sf)
            End If

            rect.Y = yOffset + TextBox127.Location.Y * y
            rect.X = xOffset + TextBox127.Location.X * x
            C1PdfDocument1.DrawString(TextBox127.Text, myFont, Drawing.Brushes.Black, rect, sf)


            ' The daily grids are printed only when the daily schedule set CheckBox4.
            If CheckBox4.Checked Then
                rect = New RectangleF(xOffset, yOffset, 75, 25)
                sf.Alignment = StringAlignment.Far

                ' Index i covers the same row in all three arrays, so up to three figures are
                ' drawn per pass.
                For i As Integer = 0 To 31
                    If myTextBoxArray1(i).TextLength > 0 Then
                        rect.Y = yOffset + myTextBoxArray1(i).Location.Y * y
                        rect.X = xOffset + myTextBoxArray1(i).Location.X * x

                        C1PdfDocument1.DrawString(FormatNumber(Double.Parse(myTextBoxArray1(i).Text), 2).ToString.Replace("$", ""), myFont, Drawing.Brushes.Black, rect, sf)
                    End If

                    If myTextBoxArray2(i).TextLength > 0 Then
                        rect.Y = yOffset + myTextBoxArray2(i).Location.Y * y
                        rect.X = xOffset + myTextBoxArray2(i).Location.X * x

                        C1PdfDocument1.DrawString(FormatNumber(Double.Parse(myTextBoxArray2(i).Text), 2).ToString.Replace("$", ""), myFont, Drawing.Brushes.Black, rect, sf)
                    End If

                    If myTextBoxArray3(i).TextLength > 0 Then
                        rect.Y = yOffset + myTextBoxArray3(i).Location.Y * y
                        rect.X = xOffset + myTextBoxArray3(i).Location.X * x

                        C1PdfDocument1.DrawString(FormatNumber(Double.Parse(myTextBoxArray3(i).Text), 2).ToString.Replace("$", ""), myFont, Drawing.Brushes.Black, rect, sf)
                    End If
                Next
            End If

            ' Creates the folder part of the path, up to the last slash, before saving.
            IO.Directory.CreateDirectory(fullPDFPath.Substring(0, fullPDFPath.LastIndexOfAny({"\"c, "/"c})))
            C1PdfDocument1.Save(fullPDFPath)
            ' The saved PDF is passed to StartAndWaitProcess.
            StartAndWaitProcess(fullPDFPath)

        Catch ex As Exception
            ' Any failure while drawing or saving is shown as a message and not rethrown.
            MsgBox("Error: " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs on success and on failure, so the PDF exists only until StartAndWaitProcess
            ' returns.
            If File.Exists(fullPDFPath) Then
                My.Computer.FileSystem.DeleteFile(fullPDFPath)
            End If
        End Try
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        ' Clearing first stops figures from the previous schedule lingering, e.g. month amounts
        ' left behind after switching from Quarter back to Month 1.
        Call ResetScreenFields()

        Call CalculateTaxLiability()

    End Sub

    Private Sub ResetScreenFields()
        ' Clears indices 1 to 8 except 7; index 0 (wages) and index 7 (deposits) are set only at
        ' load and must survive a schedule change.
        For index = 1 To 8
            If index <> 7 Then
                myTaxLiabilityTextBoxArray(index).Text = ""
            End If
        Next index
    End Sub
End Class
