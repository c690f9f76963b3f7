' Fills a state tax form from company data, the state W-2 figures for the global year and state,
' and the payments for a chosen filing period, then draws the filled fields over two form images
' into a PDF. Load groups the payment text boxes into three collections, lists the filing periods
' and selects the first, which fires the period handler; RetrieveInfomation then fills the header
' and yearly figures. The field curTaxWithhedl and the three collections are shared state. The
' period index picks which collection is filled, which last box counts as the total paid, and
' which boxes PrintReport draws. PrintReport places each text by scaling its box's on-screen
' location to page units.
Imports System.IO
Class KS_KW_3

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub KS_KW_3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' Must run before SelectedIndex is set below, because the change handler clears boxes by
        ' 1-based index in these collections, and an empty Collection would throw there.
        Call GetPaymentsCollections()
        Call GetListStateFilingPeriods(Me.ComboBox1)
        ' Going from no selection to 0 fires the handler. Its FillPeriodFigures still sees
        ' curTaxWithhedl as 0, which is why RetrieveInfomation recomputes the figures next. If the
        ' period list came back empty, this assignment throws ArgumentOutOfRangeException.
        Me.ComboBox1.SelectedIndex = 0
        Call RetrieveInfomation()
    End Sub

    ''' <summary>
    ''' Text boxes for each filing period, indexed from 1 in Add order; the counts (25, 13 and 5)
    ''' are written out again in PaymentsCollectionClear.
    ''' </summary>
    Private SemiMonthPayments As New Collection
    Private MonthPayments As New Collection
    Private QuarterlyPayments As New Collection
    ''' <summary>
    ''' The year's state tax withheld as RetrieveInfomation read it; each period's balance is taken
    ''' from it.
    ''' </summary>
    Private curTaxWithhedl As Decimal

    ''' <summary>
    ''' Add order fixes each box's index. The last box of each group (TextBox58, TextBox52,
    ''' TextBox57) is the one FillPeriodFigures reads as that period's total paid.
    ''' </summary>
    Private Sub GetPaymentsCollections()
        SemiMonthPayments.Add(TextBox16)
        SemiMonthPayments.Add(TextBox17)
        SemiMonthPayments.Add(TextBox18)
        SemiMonthPayments.Add(TextBox19)
        SemiMonthPayments.Add(TextBox20)
        SemiMonthPayments.Add(TextBox21)
        SemiMonthPayments.Add(TextBox22)
        SemiMonthPayments.Add(TextBox23)
        SemiMonthPayments.Add(TextBox24)
        SemiMonthPayments.Add(TextBox25)
        SemiMonthPayments.Add(TextBox26)
        SemiMonthPayments.Add(TextBox27)
        SemiMonthPayments.Add(TextBox28)
        SemiMonthPayments.Add(TextBox29)
        SemiMonthPayments.Add(TextBox30)
        SemiMonthPayments.Add(TextBox31)
        SemiMonthPayments.Add(TextBox32)
        SemiMonthPayments.Add(TextBox33)
        SemiMonthPayments.Add(TextBox34)
        SemiMonthPayments.Add(TextBox35)
        SemiMonthPayments.Add(TextBox36)
        SemiMonthPayments.Add(TextBox37)
        SemiMonthPayments.Add(TextBox38)
        SemiMonthPayments.Add(TextBox39)
        SemiMonthPayments.Add(TextBox58)

        MonthPayments.Add(TextBox40)
        MonthPayments.Add(TextBox41)
        MonthPayments.Add(TextBox42)
        MonthPayments.Add(TextBox43)
        MonthPayments.Add(TextBox44)
        MonthPayments.Add(TextBox45)
        MonthPayments.Add(TextBox46)
        MonthPayments.Add(TextBox47)
        MonthPayments.Add(TextBox48)
        MonthPayments.Add(TextBox49)
        MonthPayments.Add(TextBox50)
        MonthPayments.Add(TextBox51)
        MonthPayments.Add(TextBox52)

        QuarterlyPayments.Add(TextBox53)
        QuarterlyPayments.Add(TextBox54)
        QuarterlyPayments.Add(TextBox55)
        QuarterlyPayments.Add(TextBox56)
        QuarterlyPayments.Add(TextBox57)
    End Sub

    Private Sub RetrieveInfomation()
        Dim strState As String = g_strState
        Dim strYear As String = g_Year
        Dim strQuarter As String = g_Quarter
        Dim dteMinDate As Date
        Dim dteMaxDate As Date
        ' Val turns the year text into a number. Text with no leading digits gives 0, New Date
        ' then throws ArgumentOutOfRangeException, and nothing here catches it.
        dteMinDate = New Date(Val(strYear), 1, 1)
        dteMaxDate = New Date(dteMinDate.Year, 12, 31)

        ' For a year Y, March 1 of Y plus one year minus one day is the last day of February of
        ' Y+1. That is the 28th, or the 29th when Y+1 is a leap year.
        Dim dteQuarterDate As Date = New Date(dteMinDate.Year, 3, 1)
        Dim dtePeriodEndingDate As Date = dteQuarterDate.AddYears(1).AddDays(-1)

        '' to sotre company information
        Dim tb_Company As New Hashtable
        '' to sotre information
        RetrieveCompanyInfomation(tb_Company)
        '' to store these information into screen views
        TextBox2.Text = tb_Company(0)
        ' The Hashtable is read by the integer keys 0 and 1 as RetrieveCompanyInfomation fills it;
        ' a key it did not add reads as Nothing.
        TextBox5.Text = tb_Company(1)
        TextBox3.Text = Format(dteMaxDate, "MM/dd/yyyy")
        TextBox4.Text = Format(dtePeriodEndingDate, "MM/dd/yyyy")
        TextBox1.Text = GetStateID(g_strState, PR_StateIDType._SWTID)

        Dim intEmployeeQty As Integer = 0
        Dim curTotalWages As Decimal = 0
        ' curTaxWithhedl is a form field, so the value this call leaves in it stays for
        ' FillPeriodFigures and for every later period change.
        Call RetrieveStateW2Information(intEmployeeQty, curTotalWages, curTaxWithhedl, g_Year, g_strState)

        TextBox6.Text = FormatNumber(curTaxWithhedl, 2)
        TextBox15.Text = intEmployeeQty.ToString

        TextBox8.Text = "0.00"
        TextBox11.Text = "0.00"
        TextBox12.Text = "0.00"
        ' Runs again now that curTaxWithhedl holds the year's figure, replacing the balance
        ' computed during the earlier selection change at load.
        Call FillPeriodFigures()
    End Sub

    ''' <summary>
    ''' Fills the figures that follow the chosen period: the total paid (TextBox7, TextBox9) and the
    ''' balance (TextBox10, TextBox13). A period change refreshes only these, so the other figures
    ''' keep what the user typed.
    ''' </summary>
    Private Sub FillPeriodFigures()
        ' Case Else covers every index other than 0 and 1, including -1 when nothing is selected,
        ' so the quarterly total box is read then.
        Select Case ComboBox1.SelectedIndex
            Case 0
                ' An empty total box becomes "0", so the parse below reads zero rather than
                ' failing on empty text.
                TextBox7.Text = IIf(Me.TextBox58.Text.Length > 0, Me.TextBox58.Text, "0")
            Case 1
                TextBox7.Text = IIf(Me.TextBox52.Text.Length > 0, Me.TextBox52.Text, "0")
            Case Else
                TextBox7.Text = IIf(Me.TextBox57.Text.Length > 0, Me.TextBox57.Text, "0")
        End Select

        ' TextBox9 and TextBox13 copy TextBox7 and TextBox10 only when this runs; later typing in
        ' one box is not carried to its twin.
        TextBox9.Text = TextBox7.Text
        ' Decimal.Parse accepts grouped text such as "1,234.50" but throws FormatException on
        ' other text, and nothing here catches it. Example: 5,000.00 withheld less
        ' 4,200.00 paid gives "800.00"; an overpayment gives a negative figure such as "-200.00".
        TextBox10.Text = FormatNumber(curTaxWithhedl - Decimal.Parse(TextBox7.Text), 2)
        TextBox13.Text = TextBox10.Text
    End Sub
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Call PrintReport()
    End Sub
    Private Sub PrintReport()
        ' Arial 11 is used for page one and Arial 9 for the payment grid on page two; both fonts
        ' and sFormat are disposed in Finally.
        Dim NormalFont As Font = New Font("ARIAL", 11)
        Dim NormalFont1 As Font = New Font("ARIAL", 9)
        Me.C1PictureBox1.Focus()
        Me.C1PdfDocument1.Clear()
        ' The PDF is written to the database folder under a name built from the company ID, and
        ' the Finally block deletes it again.
        Dim strPdfFile As String = g_strDatabasePath & g_strMyCompanyID & "forms.pdf"
        Dim strFileName As String = strPdfFile & ".pdf"
        Dim intLeft As Integer = 0
        Dim intTop As Integer = 0
        ' Scale factors from form pixels to PDF page units: a box at X 400, Y 200 lands at 290,
        ' 143 on the page.
        Dim xPixel As Single = 0.725
        Dim yPixel As Single = 0.715
        Dim tRect As RectangleF = Me.C1PdfDocument1.PageRectangle
        Dim sFormat As StringFormat = New StringFormat()
        Dim imageActivity As Image = Nothing
        Try
            imageActivity = My.Resources.KS_kw3_p1
            ' When the first tab page is scrolled, the picture box sits above the page's top.
            ' Scrolling back to the origin keeps the Location values read below from being shifted
            ' by the scroll.
            If Me.C1PictureBox1.Location.Y < 0 Then
                Me.TabControl1.TabPages(0).AutoScrollPosition = New System.Drawing.Point(0, 0)
            End If
            ' The resource image fills the whole page, and each text is then drawn over it at its
            ' box's scaled location.
            Me.C1PdfDocument1.DrawImage(imageActivity, Me.C1PdfDocument1.PageRectangle)
            sFormat.LineAlignment = StringAlignment.Center
            sFormat.Alignment = StringAlignment.Near

            ' A wide, left-aligned, vertically centred box for the header texts. TextBox2 and
            ' TextBox3 keep TextBox1's Y, so they print on its row.
            tRect = New RectangleF(intLeft, intTop, 1000, 25)
            tRect.X = (intLeft + (Me.TextBox1.Location.X * xPixel))
            tRect.Y = (intTop + (Me.TextBox1.Location.Y * yPixel))
            Me.C1PdfDocument1.DrawString(Me.TextBox1.Text, NormalFont, Brushes.Black, tRect, sFormat)
            tRect.X = (intLeft + (Me.TextBox2.Location.X * xPixel))
            Me.C1PdfDocument1.DrawString(Me.TextBox2.Text, NormalFont, Brushes.Black, tRect, sFormat)
            tRect.X = (intLeft + (Me.TextBox3.Location.X * xPixel))
            Me.C1PdfDocument1.DrawString(Me.TextBox3.Text, NormalFont, Brushes.Black, tRect, sFormat)
            tRect.X = (intLeft + (Me.TextBox4.Location.X * xPixel))
            tRect.Y = (intTop + (Me.TextBox4.Location.Y * yPixel))
            Me.C1PdfDocument1.DrawString(Me.TextBox4.Text, NormalFont, Brushes.Black, tRect, sFormat)

            tRect.X = (intLeft + (Me.TextBox5.Location.X * xPixel))
            tRect.Y = (intTop + (Me.TextBox5.Location.Y * yPixel))
            Me.C1PdfDocument1.DrawString(Me.TextBox5.Text, NormalFont, Brushes.Black, tRect, sFormat)

            tRect.X = (intLeft + (Me.TextBox14.Location.X * xPixel))
            tRect.Y = (intTop + (Me.TextBox14.Location.Y * yPixel))
            Me.C1PdfDocument1.DrawString(Me.TextBox14.Text, NormalFont, Brushes.Black, tRect, sFormat)
            tRect.X = (intLeft + (Me.TextBox15.Location.X * xPixel))
            tRect.Y = (intTop + (Me.TextBox15.Location.Y * yPixel))
            Me.C1PdfDocument1.DrawString(Me.TextBox15.Text, NormalFont, Brushes.Black, tRect, sFormat)

            ' A checked box prints an X at the check box's own scaled location; an unchecked one
            ' prints nothing.
            If Me.CheckBox1.Checked = True Then
                tRect.Y = (intTop + (Me.CheckBox1.Location.Y * yPixel))
                tRect.X = (intLeft + (Me.CheckBox1.Location.X * xPixel))
                Me.C1PdfDocument1.DrawString("X", NormalFont, Brushes.Black, tRect, sFormat)
            End If

            If Me.CheckBox2.Checked = True Then
                tRect.Y = (intTop + (Me.CheckBox2.Location.Y * yPixel))
                tRect.X = (intLeft + (Me.CheckBox2.Location.X * xPixel))
                Me.C1PdfDocument1.DrawString("X", NormalFont, Brushes.Black, tRect, sFormat)
            End If

            ' Amounts are right-aligned in a 120-unit box, so with X at 290 the text ends at 410.
            ' TextBox7 to TextBox13 keep TextBox6's X and share its right edge.
            tRect = New RectangleF(intLeft, intTop, 120, 25)
            sFormat.Alignment = StringAlignment.Far

            tRect.X = (intLeft + (Me.TextBox6.Location.X * xPixel))
            tRect.Y = (intTop + (Me.TextBox6.Location.Y * yPixel))
            Me.C1PdfDocument1.DrawString(Me.TextBox6.Text, NormalFont, Brushes.Black, tRect, sFormat)

            tRect.Y = (intTop + (Me.TextBox7.Location.Y * yPixel))
            Me.C1PdfDocument1.DrawString(Me.TextBox7.Text, NormalFont, Brushes.Black, tRect, sFormat)

            tRect.Y = (intTop + (Me.TextBox8.Location.Y * yPixel))
            Me.C1PdfDocument1.DrawString(Me.TextBox8.Text, NormalFont, Brushes.Black, tRect, sFormat)
            tRect.Y = (intTop + (Me.TextBox9.Location.Y * yPixel))
            Me.C1PdfDocument1.DrawString(Me.TextBox9.Text, NormalFont, Brushes.Black, tRect, sFormat)
            tRect.Y = (intTop + (Me.TextBox10.Location.Y * yPixel))
            Me.C1PdfDocument1.DrawString(Me.TextBox10.Text, NormalFont, Brushes.Black, tRect, sFormat)
            tRect.Y = (intTop + (Me.TextBox13.Location.Y * yPixel))
            Me.C1PdfDocument1.DrawString(Me.TextBox13.Text, NormalFont, Brushes.Black, tRect, sFormat)

            ' A narrower 70-unit right-aligned box; TextBox12 keeps TextBox11's Y, so it prints on
            ' the same row.
            tRect = New RectangleF(intLeft, intTop, 70, 25)
            sFormat.Alignment = StringAlignment.Far

            tRect.X = (intLeft + (Me.TextBox11.Location.X * xPixel))
            tRect.Y = (intTop + (Me.TextBox11.Location.Y * yPixel))
            Me.C1PdfDocument1.DrawString(Me.TextBox11.Text, NormalFont, Brushes.Black, tRect, sFormat)

            tRect.X = (intLeft + (Me.TextBox12.Location.X * xPixel))
            Me.C1PdfDocument1.DrawString(Me.TextBox12.Text, NormalFont, Brushes.Black, tRect, sFormat)

            ' Everything drawn after this goes on the second page.
            Me.C1PdfDocument1.NewPage()

            imageActivity = My.Resources.KS_kw3_p2

            ' Page two is not scrolled back; instead, the scroll offset is added to each Y before
            ' scaling. With the picture box at Y -150 and a box at Y 50, the text lands at (150 +
            ' 50) * 0.715 = 143.
            If Me.C1PictureBox2.Location.Y < 0 Then
                intTop = -1 * Me.C1PictureBox2.Location.Y

            End If

            Me.C1PdfDocument1.DrawImage(imageActivity, Me.C1PdfDocument1.PageRectangle)

            ' Payment amounts use a 60-unit right-aligned box and the smaller font.
            tRect = New RectangleF(0, 0, 60, 25)
            sFormat.Alignment = StringAlignment.Far

            ' Only the boxes of the chosen period's collection are printed, using the same index
            ' mapping as FillPeriodFigures: 0 for SemiMonthPayments, 1 for MonthPayments, any
            ' other index for QuarterlyPayments.
            Select Case Me.ComboBox1.SelectedIndex
                Case 0
                    ' SemiMonthPayments boxes are drawn in groups of four (TextBox16, 22, 28, 34,
                    ' then 17, 23, 29, 35 and so on), each at its own X and Y, with TextBox58
                    ' last.
                    tRect.X = (intLeft + (Me.TextBox16.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox16.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox16.Text, NormalFont1, Brushes.Black, tRect, sFormat)

                    tRect.X = (intLeft + (Me.TextBox22.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox22.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox22.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox28.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox28.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox28.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox34.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox34.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox34.Text, NormalFont1, Brushes.Black, tRect, sFormat)

                    tRect.X = (intLeft + (Me.TextBox17.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox17.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox17.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox23.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox23.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox23.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox29.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox29.Location.Y)) * yPixel)

                    Me.C1PdfDocument1.DrawString(Me.TextBox29.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox35.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox35.Location.Y)) * yPixel)

                    Me.C1PdfDocument1.DrawString(Me.TextBox35.Text, NormalFont1, Brushes.Black, tRect, sFormat)

                    tRect.X = (intLeft + (Me.TextBox18.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox18.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox18.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox24.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox24.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox24.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox30.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox30.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox30.Text, NormalFont1, Brushes.Black, tRect, sFormat)

                    tRect.X = (intLeft + (Me.TextBox36.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox36.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox36.Text, NormalFont1, Brushes.Black, tRect, sFormat)

                    tRect.X = (intLeft + (Me.TextBox19.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox19.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox19.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox25.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox25.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox25.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox31.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox31.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox31.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox37.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox37.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox37.Text, NormalFont1, Brushes.Black, tRect, sFormat)

                    tRect.X = (intLeft + (Me.TextBox20.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox20.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox20.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox26.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox26.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox26.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox32.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox32.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox32.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox38.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox38.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox38.Text, NormalFont1, Brushes.Black, tRect, sFormat)

                    tRect.X = (intLeft + (Me.TextBox21.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox21.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox21.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox27.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox27.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox27.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox33.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox33.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox33.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox39.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox39.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox39.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox58.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox58.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox58.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                Case 1
                    ' MonthPayments boxes print in three rows of four. Each row takes its Y from
                    ' its first box (TextBox40, 41, 42), and the next three boxes in that row
                    ' reuse it; TextBox52 gets its own Y.
                    tRect.X = (intLeft + (Me.TextBox40.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox40.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox40.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox43.Location.X * xPixel))
                    Me.C1PdfDocument1.DrawString(Me.TextBox43.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox46.Location.X * xPixel))
                    Me.C1PdfDocument1.DrawString(Me.TextBox46.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox49.Location.X * xPixel))
                    Me.C1PdfDocument1.DrawString(Me.TextBox49.Text, NormalFont1, Brushes.Black, tRect, sFormat)

                    tRect.X = (intLeft + (Me.TextBox41.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox41.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox41.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox44.Location.X * xPixel))
                    Me.C1PdfDocument1.DrawString(Me.TextBox44.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox47.Location.X * xPixel))
                    Me.C1PdfDocument1.DrawString(Me.TextBox47.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox50.Location.X * xPixel))
                    Me.C1PdfDocument1.DrawString(Me.TextBox50.Text, NormalFont1, Brushes.Black, tRect, sFormat)

                    tRect.X = (intLeft + (Me.TextBox42.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox42.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox42.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox45.Location.X * xPixel))
                    Me.C1PdfDocument1.DrawString(Me.TextBox45.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox48.Location.X * xPixel))
                    Me.C1PdfDocument1.DrawString(Me.TextBox48.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox51.Location.X * xPixel))
                    Me.C1PdfDocument1.DrawString(Me.TextBox51.Text, NormalFont1, Brushes.Black, tRect, sFormat)

                    tRect.X = (intLeft + (Me.TextBox52.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox52.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox52.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                Case Else
                    ' TextBox54 to TextBox56 reuse TextBox53's Y and print on its row; TextBox57
                    ' gets its own Y.
                    tRect.X = (intLeft + (Me.TextBox53.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox53.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox53.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox54.Location.X * xPixel))
                    Me.C1PdfDocument1.DrawString(Me.TextBox54.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox55.Location.X * xPixel))
                    Me.C1PdfDocument1.DrawString(Me.TextBox55.Text, NormalFont1, Brushes.Black, tRect, sFormat)
                    tRect.X = (intLeft + (Me.TextBox56.Location.X * xPixel))
                    Me.C1PdfDocument1.DrawString(Me.TextBox56.Text, NormalFont1, Brushes.Black, tRect, sFormat)

                    tRect.X = (intLeft + (Me.TextBox57.Location.X * xPixel))
                    tRect.Y = ((intTop + (Me.TextBox57.Location.Y)) * yPixel)
                    Me.C1PdfDocument1.DrawString(Me.TextBox57.Text, NormalFont1, Brushes.Black, tRect, sFormat)
            End Select
            ' The document is written to disk and its path handed to StartAndWaitProcess; the
            ' Finally block runs only after that call returns.
            Me.C1PdfDocument1.Save(strPdfFile)
            Call StartAndWaitProcess(strPdfFile)
        Catch EX As Exception
            ' A failure while drawing, saving or starting the process lands here and shows its
            ' message under the g_MSGText caption; Finally still runs afterwards.
            MsgBox("E-PBMT can't continue when the following error occurs: " & EX.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The file is removed whether printing succeeded or failed, so no copy stays in the
            ' database folder.
            If System.IO.File.Exists(strPdfFile) Then
                My.Computer.FileSystem.DeleteFile(strPdfFile)
            End If
            sFormat.Dispose()
            NormalFont.Dispose()
            NormalFont1.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' This also runs during load, when SelectedIndex goes to 0. Changing the period refreshes
    ''' the payment boxes and then the figures that follow them.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        ' All three collections are emptied, not only the new period's, so no box keeps an amount
        ' from an earlier selection. The fill call then gets every collection and the new index.
        Call PaymentsCollectionClear()
        Call WithholdingPaymentsByFilingPeriods(g_Year, g_strState, Me.ComboBox1.SelectedIndex, Me.SemiMonthPayments, Me.MonthPayments, Me.QuarterlyPayments)
        ' Must follow the fill, since it reads the period's last box as the total paid and derives
        ' the balance from it.
        Call FillPeriodFigures()
    End Sub
    Private Sub PaymentsCollectionClear()

        ' The bounds 25, 13 and 5 must match the boxes added in GetPaymentsCollections. A higher
        ' bound throws, and a lower one leaves the extra boxes uncleared. Item returns Object, so
        ' .Text is resolved by late binding.
        For K As Integer = 1 To 25
            SemiMonthPayments.Item(K).Text = ""
        Next
        For K As Integer = 1 To 13
            MonthPayments.Item(K).Text = ""
        Next
        For k As Integer = 1 To 5
            QuarterlyPayments.Item(k).Text = ""
        Next
    End Sub


End Class
