' Fills a fixed form layout with company details and monthly tax figures for the year in g_Year,
' then can print that layout as a PDF. On load, company fields come from a hashtable filled by
' RetrieveCompanyInfomation. CalculateReport supplies twelve monthly pairs of withheld and paid
' amounts, which go into two columns of text boxes along with their totals and their difference,
' plus an employee count and a fee total. On Print, each text box's value is drawn over a
' background image, at a position scaled from the box's location on the form. The PDF is saved to
' a temporary file in the company folder, handed to StartAndWaitProcess, then deleted.
Imports C1.Win.C1Report
Imports C1.Win.C1FlexGrid
Imports C1.C1Pdf

Friend Class AR_AR3MAR
    ''' <summary>
    ''' Twelve boxes for the withheld column, in month order: index 0 is month 1. myTextBoxArray1 is
    ''' the matching paid column. Both arrays are built in Load and must exist before
    ''' RetrieveInfomation indexes them.
    ''' </summary>
    Dim myTextBoxArray0() As TextBox
    Dim myTextBoxArray1() As TextBox

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click

        Me.Close()

    End Sub


    ''' <summary>
    ''' The arrays are assigned before RetrieveInfomation is called, because its month loop writes
    ''' through them.
    ''' </summary>
    Private Sub AR_AR3MAR_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle
        myTextBoxArray0 = New TextBox() {TextBox6, TextBox7, TextBox8, TextBox9, TextBox10, TextBox11, TextBox12, TextBox13, TextBox14, TextBox15, TextBox16, TextBox17}
        myTextBoxArray1 = New TextBox() {TextBox21, TextBox22, TextBox23, TextBox24, TextBox25, TextBox26, TextBox27, TextBox28, TextBox29, TextBox30, TextBox31, TextBox32}

        Call RetrieveInfomation()

    End Sub

    ''' <summary>
    ''' Fills every display box from the lookups. The print routine later reads the values back from
    ''' these boxes, so what is shown on screen is also what gets printed.
    ''' </summary>
    Private Sub RetrieveInfomation()


        Dim myHashCompaytTable As New Hashtable
        Dim IDX As Integer
        Dim intYearReport As String = g_Year

        ' Mid takes the 3rd and 4th characters of the year, so "2024" becomes "24".
        TextBox1.Text = Mid((g_Year), 3, 2)
        ' RetrieveCompanyInfomation fills the hashtable under integer keys. Keys 0, 1 and 3 to 8
        ' are read below.
        Call RetrieveCompanyInfomation(myHashCompaytTable)
        TextBox2.Text = myHashCompaytTable(0)
        TextBox3.Text = myHashCompaytTable(1)
        ' Entry 4 is used only when entry 3 is an empty string.
        If myHashCompaytTable(3).ToString.Length > 0 Then
            TextBox4.Text = myHashCompaytTable(3)
        Else
            TextBox4.Text = myHashCompaytTable(4)
        End If
        ' Entries 5, 6 and 7 are joined with single spaces into one line.
        TextBox5.Text = myHashCompaytTable(5) & " " & myHashCompaytTable(6) & " " & myHashCompaytTable(7)
        ' Today's date, in the current culture's short date format.
        TextBox35.Text = Now.ToShortDateString
        TextBox36.Text = myHashCompaytTable(8)
        'Employer
        Dim TotalTaxWithheldAmount0 As Decimal = 0
        Dim TotalTaxPaidAmount0 As Decimal = 0

        ' A month whose amount is zero leaves its box empty, so the print routine skips it. Zero
        ' months still count toward the totals.
        For intMonthDetail As Integer = 1 To 12
            Dim dblTaxWithheldAmount As Decimal = 0
            Dim dblTaxPaidAmount As Decimal = 0
            ' CalculateReport returns both amounts through its ByRef parameters.
            Call CalculateReport(intMonthDetail, dblTaxWithheldAmount, dblTaxPaidAmount)
            If dblTaxWithheldAmount <> 0 Then myTextBoxArray0(intMonthDetail - 1).Text = FormatNumber(dblTaxWithheldAmount, 2)
            If dblTaxPaidAmount <> 0 Then myTextBoxArray1(intMonthDetail - 1).Text = FormatNumber(dblTaxPaidAmount, 2)
            TotalTaxWithheldAmount0 += dblTaxWithheldAmount
            TotalTaxPaidAmount0 += dblTaxPaidAmount
        Next
        ' Both totals are written even when zero, so they print as 0.00.
        TextBox18.Text = FormatNumber(TotalTaxWithheldAmount0, 2)
        TextBox33.Text = FormatNumber(TotalTaxPaidAmount0, 2)
        ' Only one of the two difference boxes is filled. For example, withheld 1,200.00 and paid
        ' 1,000.00 puts 200.00 in TextBox19 and leaves TextBox34 empty. Equal totals put 0.00 in
        ' TextBox34.
        If TotalTaxWithheldAmount0 > TotalTaxPaidAmount0 Then
            TextBox19.Text = FormatNumber(TotalTaxWithheldAmount0 - TotalTaxPaidAmount0, 2)
        Else
            TextBox34.Text = FormatNumber(TotalTaxPaidAmount0 - TotalTaxWithheldAmount0, 2)
        End If

        'Employee
        IDX = 0
        Dim sngTotalRegistrationFee As Decimal = 0
        Dim sngTotalUnemploymentFee As Decimal = 0
        ' IDX and both fee totals are filled by reference. Only IDX and the registration total are
        ' shown; the unemployment total is not used on this form.
        Call RetrieveStateW2Information(IDX, sngTotalRegistrationFee, sngTotalUnemploymentFee, g_Year, g_strState)

        TextBox37.Text = IDX.ToString
        TextBox20.Text = FormatNumber(sngTotalRegistrationFee, 2)

    End Sub

    ''' <summary>
    ''' Builds the range from the first to the last day of the month. For month 2 of 2024, DateTo is
    ''' 1 March plus one month... more precisely 1 February plus one month, which is 1 March, minus
    ''' one day, which is 29 February. This makes leap years and 30-day months come out right.
    ''' </summary>
    Private Sub CalculateReport(ByVal intMonth As Integer, ByRef dblTaxWithheldAmount As Decimal, ByRef dblTaxPaidAmount As Decimal)

        Dim DateFrom As Date = New Date(g_Year, intMonth, 1)
        Dim DateTo As Date = New Date(g_Year, intMonth, 1).AddMonths(1).AddDays(-1)

        dblTaxWithheldAmount = GetStateDeductionAmountExept1099(DateFrom, DateTo, g_strState, PR_DeductionDefault._StateWT)
        dblTaxPaidAmount = GetTaxesDepositPaid(g_Year, DateFrom, DateTo, PR_Subject._SWT, "", 0)

    End Sub

    ''' <summary>
    ''' Draws the screen layout onto a PDF page. Each position is the box's form location multiplied
    ''' by a ratio. Top and Left are never assigned and stay 0. For a box at X=400, Y=300 the text
    ''' lands at 290, 216.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Dim fntMyReportName As New Drawing.Font("Tahoma", 11)
        Dim fntTitle As New Drawing.Font("Tahoma", 18, FontStyle.Bold)
        Dim fnt As New Drawing.Font("Tahoma", 9)
        Dim r As RectangleF
        Dim TitleTop As Single
        Dim TitleLeft As Single
        Dim Top As Single
        Dim Left As Single
        Dim sngRatioW As Single = 0.725!
        Dim sngRatioH As Single = 0.72

        Dim PathDBAll As String = g_strDatabasePath & g_strMyCompanyID & "\"
        Dim TempReportFile As String = PathDBAll & "TempReport.pdf"

        C1PictureBox1.Focus()
        ' Clearing first means a repeated print does not carry earlier content onto the page.
        C1PdfDocument1.Clear()
        r = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat
        Dim imgReport As Image = Nothing
        Try
            imgReport = My.Resources.AR3MAR
            ' The background image is drawn first and stretched to the full page, so the text
            ' drawn afterwards sits on top of it.
            C1PdfDocument1.DrawImage(imgReport, C1PdfDocument1.PageRectangle)

            ''Print
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' A wide 1000-by-25 rectangle keeps long company text on one line. The text is
            ' left-aligned and centred vertically on the scaled Y.
            r = New RectangleF(TitleLeft, TitleTop, 1000, 25)

            r.Y = Top + (TextBox1.Location.Y * sngRatioH)
            r.X = Left + (TextBox1.Location.X * sngRatioW)
            C1PdfDocument1.DrawString(TextBox1.Text, fntTitle, Brushes.Black, r, sf)

            r.Y = Top + (TextBox2.Location.Y * sngRatioH)
            r.X = Left + (TextBox2.Location.X * sngRatioW)
            C1PdfDocument1.DrawString(TextBox2.Text, fntMyReportName, Brushes.Black, r, sf)

            ' X is not reset here, so TextBox3 through TextBox5 share TextBox2's left edge.
            r.Y = Top + (TextBox3.Location.Y * sngRatioH)
            C1PdfDocument1.DrawString(TextBox3.Text, fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox4.Location.Y * sngRatioH)
            C1PdfDocument1.DrawString(TextBox4.Text, fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox5.Location.Y * sngRatioH)
            C1PdfDocument1.DrawString(TextBox5.Text, fntMyReportName, Brushes.Black, r, sf)

            ' TextBox35 through TextBox37 share TextBox35's X.
            r.X = Left + (TextBox35.Location.X * sngRatioW)
            r.Y = Top + (TextBox35.Location.Y * sngRatioH)
            C1PdfDocument1.DrawString(TextBox35.Text, fnt, Brushes.Black, r, sf)

            r.Y = Top + (TextBox36.Location.Y * sngRatioH)
            C1PdfDocument1.DrawString(TextBox36.Text, fnt, Brushes.Black, r, sf)

            r.Y = Top + (TextBox37.Location.Y * sngRatioH)
            C1PdfDocument1.DrawString(TextBox37.Text, fntMyReportName, Brushes.Black, r, sf)


            ' Amounts use a 100-wide rectangle aligned Far, so digits line up at the right edge of
            ' each column.
            r = New RectangleF(TitleLeft, TitleTop, 100, 25)

            sf.Alignment = StringAlignment.Far
            r.X = Left + (TextBox6.Location.X * sngRatioW)
            r.Y = Top + (TextBox6.Location.Y * sngRatioH)
            ' Empty boxes are skipped. The text is parsed back and reformatted so every amount
            ' prints with two decimals. Double.Parse accepts the thousands separators that
            ' FormatNumber added under the same culture.
            If TextBox6.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox6.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox7.Location.Y * sngRatioH)
            If TextBox7.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox7.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox8.Location.Y * sngRatioH)
            If TextBox8.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox8.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox9.Location.Y * sngRatioH)
            If TextBox9.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox9.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox10.Location.Y * sngRatioH)
            If TextBox10.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox10.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox11.Location.Y * sngRatioH)
            If TextBox11.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox11.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox12.Location.Y * sngRatioH)
            If TextBox12.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox12.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox13.Location.Y * sngRatioH)
            If TextBox13.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox13.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox14.Location.Y * sngRatioH)
            If TextBox14.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox14.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox15.Location.Y * sngRatioH)
            If TextBox15.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox15.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox16.Location.Y * sngRatioH)
            If TextBox16.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox16.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox17.Location.Y * sngRatioH)
            If TextBox17.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox17.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox18.Location.Y * sngRatioH)
            If TextBox18.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox18.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox19.Location.Y * sngRatioH)
            If TextBox19.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox19.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox20.Location.Y * sngRatioH)
            If TextBox20.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox20.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            ' Switches to the second column, whose X comes from TextBox21. It is reused for
            ' TextBox22 through TextBox34.
            r.X = Left + (TextBox21.Location.X * sngRatioW)
            r.Y = Top + (TextBox21.Location.Y * sngRatioH)
            If TextBox21.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox21.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox22.Location.Y * sngRatioH)
            If TextBox22.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox22.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox23.Location.Y * sngRatioH)
            If TextBox23.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox23.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox24.Location.Y * sngRatioH)
            If TextBox24.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox24.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox25.Location.Y * sngRatioH)
            If TextBox25.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox25.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox26.Location.Y * sngRatioH)
            If TextBox26.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox26.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox27.Location.Y * sngRatioH)
            If TextBox27.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox27.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox28.Location.Y * sngRatioH)
            If TextBox28.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox28.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox29.Location.Y * sngRatioH)
            If TextBox29.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox29.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox30.Location.Y * sngRatioH)
            If TextBox30.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox30.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox31.Location.Y * sngRatioH)
            If TextBox31.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox31.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox32.Location.Y * sngRatioH)
            If TextBox32.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox32.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox33.Location.Y * sngRatioH)
            If TextBox33.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox33.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            r.Y = Top + (TextBox34.Location.Y * sngRatioH)
            If TextBox34.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox34.Text), 2), fntMyReportName, Brushes.Black, r, sf)

            ' The file is deleted in Finally, so whatever StartAndWaitProcess does with it has to
            ' finish before this call returns.
            C1PdfDocument1.Save(TempReportFile)
            Call StartAndWaitProcess(TempReportFile)

        Catch ex As Exception
            ' Errors are reported to the user and not rethrown. The Finally block still cleans up.
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        Finally
            ' Runs on both success and failure, so the temporary PDF does not remain in the
            ' company folder.
            If IO.File.Exists(TempReportFile) Then
                My.Computer.FileSystem.DeleteFile(TempReportFile)
            End If
            ' The resource image is disposed only if loading it succeeded.
            If imgReport IsNot Nothing Then imgReport.Dispose()

        End Try

    End Sub


End Class
