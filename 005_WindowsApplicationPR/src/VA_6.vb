''' <summary>
''' Builds a yearly state withholding summary for the year in g_Year and the state in g_strState,
''' shows it on the form and can print it as a PDF. On load, RetrieveInfomation fills the company
''' and identification boxes. CalculateReport then fills twelve monthly deposit amounts, the yearly
''' total, the state deduction amount, their difference and a W-2 count. PrintReport reads only the
''' text boxes and draws each value over a background image, placed at the box's on-screen position
''' times fixed scale factors. It saves the PDF under the company's database folder, opens it and
''' deletes it afterwards, so the printout shows whatever the boxes hold at print time.
''' </summary>
Friend Class VA_6

    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub VA_6_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' Both calls only write text boxes, and PrintReport later reads those same boxes rather
        ' than querying again.
        RetrieveInfomation()
        CalculateReport()
    End Sub

    Private Sub CalculateReport()
        ' dblMoney is reused: inside the loop it holds one month's deposits, and after the loop it
        ' holds the yearly state deduction amount.
        Dim dblMoney As Decimal = 0
        Dim dblSubTotalPerMonth As Decimal = 0
        For i As Integer = 1 To 12
            Dim _StartDate As Date = New Date(g_Year, i, 1)
            ' Going to the first of the next month and stepping back a day gives the last day of
            ' any month. With g_Year 2024 and i = 2, that is Mar 1 minus one day, which is Feb 29.
            ' With i = 12 it is Jan 1 of the next year minus one day, which is Dec 31.
            Dim _EndDate As Date = New DateTime(g_Year, i, 1).AddMonths(1).AddDays(-1)

            ' Deposits are fetched for the SWT subject and the current state over one calendar
            ' month, so the twelve calls together cover Jan 1 to Dec 31 of g_Year.
            dblMoney = GetTaxesDepositPaidByMonth(g_Year, _StartDate, _EndDate, PR_Subject._SWT, g_strState, 0)
            ' Each month's amount goes into two boxes, one in each of the form's two month columns
            ' (TextBox29–40 and TextBox15–26). PrintReport draws both sets, so a month added or
            ' moved must be changed in both places.
            Select Case i
                Case 1
                    TextBox29.Text = FormatNumber(dblMoney, 2)
                    TextBox15.Text = FormatNumber(dblMoney, 2)
                Case 2
                    TextBox30.Text = FormatNumber(dblMoney, 2)
                    TextBox16.Text = FormatNumber(dblMoney, 2)
                Case 3
                    TextBox31.Text = FormatNumber(dblMoney, 2)
                    TextBox17.Text = FormatNumber(dblMoney, 2)
                Case 4
                    TextBox32.Text = FormatNumber(dblMoney, 2)
                    TextBox18.Text = FormatNumber(dblMoney, 2)
                Case 5
                    TextBox33.Text = FormatNumber(dblMoney, 2)
                    TextBox19.Text = FormatNumber(dblMoney, 2)
                Case 6
                    TextBox34.Text = FormatNumber(dblMoney, 2)
                    TextBox20.Text = FormatNumber(dblMoney, 2)
                Case 7
                    TextBox35.Text = FormatNumber(dblMoney, 2)
                    TextBox21.Text = FormatNumber(dblMoney, 2)
                Case 8
                    TextBox36.Text = FormatNumber(dblMoney, 2)
                    TextBox22.Text = FormatNumber(dblMoney, 2)
                Case 9
                    TextBox37.Text = FormatNumber(dblMoney, 2)
                    TextBox23.Text = FormatNumber(dblMoney, 2)
                Case 10
                    TextBox38.Text = FormatNumber(dblMoney, 2)
                    TextBox24.Text = FormatNumber(dblMoney, 2)
                Case 11
                    TextBox39.Text = FormatNumber(dblMoney, 2)
                    TextBox25.Text = FormatNumber(dblMoney, 2)
                Case 12
                    TextBox40.Text = FormatNumber(dblMoney, 2)
                    TextBox26.Text = FormatNumber(dblMoney, 2)
            End Select

            ' The running total is built from the unrounded Decimal values, not from the
            ' two-decimal text shown in the boxes.
            dblSubTotalPerMonth += dblMoney
        Next

        ' The yearly deposit total appears twice, at the foot of the month column (TextBox41) and
        ' in the summary block (TextBox12).
        TextBox41.Text = FormatNumber(dblSubTotalPerMonth, 2)
        TextBox12.Text = TextBox41.Text

        Dim _StartDate_K As Date = New Date(g_Year, 1, 1)
        ' The year range is fixed from Jan 1 to Dec 31 of g_Year, matching the span of the monthly
        ' queries above.
        Dim _EndDate_K As Date = New Date(_StartDate_K.Year, 12, 31)

        ' The amount for the state's default StateWT deduction over the whole year fills both
        ' TextBox13 and TextBox42.
        dblMoney = GetStateDeductionAmountExept1099(_StartDate_K, _EndDate_K, g_strState, PR_DeductionDefault._StateWT)
        TextBox13.Text = FormatNumber(dblMoney, 2)
        TextBox42.Text = TextBox13.Text

        ' The difference is deposits minus the deducted amount. For example, 1,200.00 deposited
        ' and 1,150.50 deducted shows 49.50, and the result goes negative when the deduction
        ' exceeds the deposits.
        TextBox14.Text = FormatNumber(dblSubTotalPerMonth - dblMoney, 2)
        TextBox43.Text = TextBox14.Text

        Dim intCountEmployeeSWTW2 As Integer = 0
        ' The yearly total and the deduction amount are passed along with the year as text and the
        ' state. TextBox27 then shows intCountEmployeeSWTW2 as it stands after this call, which
        ' starts at 0.
        RetrieveStateW2Information(intCountEmployeeSWTW2, dblSubTotalPerMonth, dblMoney, CStr(g_Year), g_strState)
        TextBox27.Text = intCountEmployeeSWTW2.ToString
        TextBox28.Text = TextBox27.Text
    End Sub

    Private Sub RetrieveInfomation()
        Dim _StateName As String = g_strState
        ' RetrieveCompanyInfomation fills this table under integer keys. Only keys 0, 1, 3, 5, 6
        ' and 7 are read here, and a key that is absent yields Nothing, which leaves the box
        ' empty.
        Dim _hash As New Hashtable
        Dim dblTotal As Decimal = 0

        RetrieveCompanyInfomation(_hash)
        TextBox1.Text = _hash(1)
        TextBox2.Text = _hash(3)
        TextBox3.Text = _hash(5)
        TextBox4.Text = _hash(0)
        TextBox6.Text = _hash(6)
        TextBox7.Text = _hash(7)

        ' The state ID shown is the SWT ID type for the current state.
        TextBox5.Text = GetStateID(_StateName, PR_StateIDType._SWTID)
        TextBox8.Text = g_Year.ToString
    End Sub

    Private Sub ActPrint_Click(sender As Object, e As EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub

    Private Sub PrintReport()
        Dim font As New Font("Tahoma", 11)
        Dim SpaceTop As Single
        Dim SpaceLeft As Single
        Dim TopMargin As Single
        Dim LeftMargin As Single
        Dim FileSource As String
        ' The temporary PDF goes in a per-company folder under the database path, so its name is
        ' fixed per company.
        Dim strDBPath As String = g_strDatabasePath & g_strMyCompanyID & "\"
        FileSource = strDBPath & "VA_6.pdf"

        SpaceLeft = 0
        SpaceTop = 0

        ' These factors turn form coordinates into page coordinates. A box at X = 400, Y = 200 is
        ' drawn at 400 × 0.71 = 284 and 200 × 0.725 = 145.
        TopMargin = 0.725
        LeftMargin = 0.71

        C1PictureBox1.Focus()
        ' Clearing first discards anything left from an earlier print, so each run starts from an
        ' empty document.
        C1PdfDocument1.Clear()
        Dim _Rectangle As RectangleF = C1PdfDocument1.PageRectangle 'Get size of the PDF file
        Dim format As New StringFormat
        Dim LoadImage As Image = My.Resources.VA_6
        Try

            ' The form image is drawn across the full page before any text, so every later string
            ' is painted on top of it.
            C1PdfDocument1.DrawImage(LoadImage, C1PdfDocument1.PageRectangle)

            ' Text is vertically centred in the 25-unit-high rectangle and starts at its left
            ' edge, which suits the identification fields.
            format.LineAlignment = StringAlignment.Center 'Sets the line alignment to center
            format.Alignment = StringAlignment.Near ' Sets the alignment to near

            ' The 1000-unit width keeps left-aligned text from being cut off or wrapped.
            _Rectangle = New RectangleF(SpaceLeft, SpaceTop, 1000, 25)

            _Rectangle.X = SpaceLeft + TextBox8.Location.X * LeftMargin
            _Rectangle.Y = SpaceTop + TextBox8.Location.Y * TopMargin
            C1PdfDocument1.DrawString(TextBox8.Text, font, Brushes.Black, _Rectangle, format)

            ' Only X changes here, so TextBox9 prints on the same line as TextBox8.
            _Rectangle.X = SpaceLeft + TextBox9.Location.X * LeftMargin
            C1PdfDocument1.DrawString(TextBox9.Text, font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox4.Location.Y * TopMargin
            _Rectangle.X = SpaceLeft + TextBox4.Location.X * LeftMargin
            C1PdfDocument1.DrawString(TextBox4.Text, font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox5.Location.Y * TopMargin
            _Rectangle.X = SpaceLeft + TextBox5.Location.X * LeftMargin
            C1PdfDocument1.DrawString(TextBox5.Text, font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox6.Location.Y * TopMargin
            _Rectangle.X = SpaceLeft + TextBox6.Location.X * LeftMargin
            C1PdfDocument1.DrawString(TextBox6.Text, font, Brushes.Black, _Rectangle, format)

            _Rectangle.X = SpaceLeft + TextBox1.Location.X * LeftMargin
            _Rectangle.Y = SpaceTop + TextBox1.Location.Y * TopMargin
            C1PdfDocument1.DrawString(TextBox1.Text, font, Brushes.Black, _Rectangle, format)

            ' TextBox2 and TextBox3 keep TextBox1's X and change only Y, so they stack in one
            ' column on the page.
            _Rectangle.Y = SpaceTop + TextBox2.Location.Y * TopMargin
            C1PdfDocument1.DrawString(TextBox2.Text, font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox3.Location.Y * TopMargin
            C1PdfDocument1.DrawString(TextBox3.Text, font, Brushes.Black, _Rectangle, format)

            _Rectangle.X = SpaceLeft + TextBox7.Location.X * LeftMargin
            _Rectangle.Y = SpaceTop + TextBox7.Location.Y * TopMargin
            C1PdfDocument1.DrawString(TextBox7.Text, font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox8.Location.Y * TopMargin
            _Rectangle.X = SpaceLeft + TextBox8.Location.X * LeftMargin
            C1PdfDocument1.DrawString(TextBox8.Text, font, Brushes.Black, _Rectangle, format)

            ' A checked box is printed as an "X" at the checkbox's scaled position, and an
            ' unchecked one prints nothing.
            If CheckBox1.Checked = True Then
                _Rectangle.Y = SpaceTop + CheckBox1.Location.Y * TopMargin
                _Rectangle.X = SpaceLeft + CheckBox1.Location.X * LeftMargin
                C1PdfDocument1.DrawString("X", font, Brushes.Black, _Rectangle, format)
            End If

            _Rectangle.X = SpaceLeft + TextBox10.Location.X * LeftMargin
            _Rectangle.Y = SpaceTop + TextBox10.Location.Y * TopMargin
            C1PdfDocument1.DrawString(TextBox10.Text, font, Brushes.Black, _Rectangle, format)

            ' TextBox11 shares TextBox10's Y and differs only in X.
            _Rectangle.X = SpaceLeft + TextBox11.Location.X * LeftMargin
            C1PdfDocument1.DrawString(TextBox11.Text, font, Brushes.Black, _Rectangle, format)

            _Rectangle.X = SpaceLeft + TextBox27.Location.X * LeftMargin
            _Rectangle.Y = SpaceTop + TextBox27.Location.Y * TopMargin
            C1PdfDocument1.DrawString(TextBox27.Text, font, Brushes.Black, _Rectangle, format)

            ' Amounts are right-aligned in a 90-unit-wide rectangle, so their right edges line up
            ' at the scaled X plus 90.
            _Rectangle = New RectangleF(SpaceLeft, SpaceTop, 90, 25)
            format.Alignment = StringAlignment.Far
            _Rectangle.X = SpaceLeft + TextBox29.Location.X * LeftMargin
            _Rectangle.Y = SpaceTop + TextBox29.Location.Y * TopMargin
            ' FormatNumber runs again on the box text, so a box holding text that cannot be read
            ' as a number raises an exception. Drawing then stops and the Catch below shows the
            ' message.
            C1PdfDocument1.DrawString(FormatNumber(TextBox29.Text, 2), font, Brushes.Black, _Rectangle, format)

            ' February to August keep TextBox29's X. The column's X is taken again only at
            ' TextBox37, so boxes in each group must line up on the form.
            _Rectangle.Y = SpaceTop + TextBox30.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox30.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox31.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox31.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox32.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox32.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox33.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox33.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox34.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox34.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox35.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox35.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox36.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox36.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.X = SpaceLeft + TextBox37.Location.X * LeftMargin
            _Rectangle.Y = SpaceTop + TextBox37.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox37.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox38.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox38.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox39.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox39.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox40.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox40.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox41.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox41.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox42.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox42.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox43.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox43.Text, 2), font, Brushes.Black, _Rectangle, format)

            ' The W-2 count is printed as typed, without number formatting, right-aligned in the
            ' same column as the amounts.
            _Rectangle.Y = SpaceTop + TextBox28.Location.Y * TopMargin
            C1PdfDocument1.DrawString(TextBox28.Text, font, Brushes.Black, _Rectangle, format)

            'Center

            _Rectangle = New RectangleF(SpaceLeft, SpaceTop, 85, 25)
            ' The second month column uses a slightly narrower 85-unit rectangle, also
            ' right-aligned.
            format.Alignment = StringAlignment.Far

            _Rectangle.X = SpaceLeft + TextBox15.Location.X * LeftMargin
            _Rectangle.Y = SpaceTop + TextBox15.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox15.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox16.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox16.Text, 2), font, Brushes.Black, _Rectangle, format)


            _Rectangle.Y = SpaceTop + TextBox17.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox17.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox18.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox18.Text, 2), font, Brushes.Black, _Rectangle, format)

            ' This column takes a new X at TextBox19 and at TextBox23, so it is drawn in three
            ' groups of four months, each lined up with its first box.
            _Rectangle.X = SpaceLeft + TextBox19.Location.X * LeftMargin
            _Rectangle.Y = SpaceTop + TextBox19.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox19.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox20.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox20.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox21.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox21.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox22.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox22.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.X = SpaceLeft + TextBox23.Location.X * LeftMargin
            _Rectangle.Y = SpaceTop + TextBox23.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox23.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox24.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox24.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox25.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox25.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox26.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox26.Text, 2), font, Brushes.Black, _Rectangle, format)

            ' The three summary amounts use a wider 150-unit rectangle, right-aligned at
            ' TextBox12's X.
            _Rectangle = New RectangleF(SpaceLeft, SpaceTop, 150, 25)
            format.Alignment = StringAlignment.Far
            _Rectangle.X = SpaceLeft + TextBox12.Location.X * LeftMargin
            _Rectangle.Y = SpaceTop + TextBox12.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox12.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox13.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox13.Text, 2), font, Brushes.Black, _Rectangle, format)

            _Rectangle.Y = SpaceTop + TextBox14.Location.Y * TopMargin
            C1PdfDocument1.DrawString(FormatNumber(TextBox14.Text, 2), font, Brushes.Black, _Rectangle, format)

            ' The file exists only between this Save and the Finally block, which deletes it once
            ' StartAndWaitProcess returns.
            C1PdfDocument1.Save(FileSource)
            StartAndWaitProcess(FileSource)
        Catch ex As Exception
            ' Any failure while drawing, saving or opening the file is shown as a message instead
            ' of being raised to the caller.
            MsgBox(MSGKeyError & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The existence check covers failures that happen before Save, when no file was
            ' written.
            If System.IO.File.Exists(FileSource) Then
                My.Computer.FileSystem.DeleteFile(FileSource)
            End If
            ' The resource image and the font are released whether printing succeeds or fails.
            LoadImage.Dispose()
            font.Dispose()
        End Try
    End Sub

End Class
