' Fills a quarterly state unemployment contribution form on screen and can print it as a PDF over
' a year-specific background image. On load, RetrieveInfomation works out the quarter's dates from
' the global year and quarter. It then fills the text boxes and the flex grid from company,
' employee, wage and rate lookups for the global state. PrintReport re-reads those controls and
' draws each value at its on-screen position, scaled to the PDF page. The printed values therefore
' always match whatever the form currently shows. PrintReport saves the PDF, opens it, and deletes
' it afterwards.
Imports C1.C1Pdf
Friend Class RI_TX17

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Applies the program-wide visual style, then loads every displayed value once; nothing is
    ''' recalculated unless the form is reopened.
    ''' </summary>
    Private Sub RI_TX17_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveInfomation()

    End Sub

    ''' <summary>
    ''' Populates every control from the global year, quarter and state. Several later amounts are
    ''' parsed back out of text boxes filled earlier, so the order of these steps matters.
    ''' </summary>
    Private Sub RetrieveInfomation()
        '-- Local variable
        Dim FromDate As Date
        Dim ToDate As Date
        Dim DueDate As Date
        Dim EndOfFiscalyear As Date
        Dim BeginOfFiscalyear As Date
        Dim SUITaxableWageCap As Decimal
        Dim RateAfterDecimal As Decimal
        Dim SUIRate1 As Decimal
        Dim SUIRate2 As Decimal
        Dim SUIRate4 As Decimal
        Dim htCompanyInfo As Hashtable
        Dim state As String

        '-- Prepare data
        state = g_strState
        Dim strYear As String = g_Year
        Dim strQuarter As String = g_Quarter
        ' Quarter q starts in month 3q-2; for example, year 2022 and quarter 3 give July 1, 2022.
        FromDate = New Date(Val(strYear), (3 * Val(strQuarter)) - 2, 1)
        ' Moves to the first day of the quarter's last month, adds a month and steps back one day;
        ' from July 1 this gives September 30.
        ToDate = New Date(FromDate.Year, FromDate.Month + 2, 1).AddMonths(1).AddDays(-1)
        ' Same start point plus two months minus a day, i.e. the last day of the month after the
        ' quarter; from July 1 this gives October 31.
        DueDate = New Date(FromDate.Year, FromDate.Month + 2, 1).AddMonths(2).AddDays(-1)

        '-- Load form
        If g_Year = 2021 Then
            C1PictureBox1.BackgroundImage = My.Resources.Resources.RI_TX17_21
        End If
        If g_Year = 2022 Then
            C1PictureBox1.BackgroundImage = My.Resources.Resources.RI_TX17_22
        End If
        If g_Year = 2023 Then
            C1PictureBox1.BackgroundImage = My.Resources.Resources.RI_TX17_23
        End If

        TextBox5.Text = "Quarter " & strQuarter
        TextBox6.Text = Format(DueDate, "short date")

        '-- Retrieve company info
        htCompanyInfo = New Hashtable
        RetrieveCompanyInfomation(htCompanyInfo)
        TextBox1.Text = htCompanyInfo(1)
        TextBox2.Text = htCompanyInfo(3)
        TextBox3.Text = htCompanyInfo(4)
        ' Hashtable keys 5, 6 and 7 are joined as "a, b c" on one line; the other keys go to their
        ' own boxes.
        TextBox4.Text = htCompanyInfo(5) & ", " & htCompanyInfo(6) & " " & htCompanyInfo(7)
        TextBox27.Text = GetStateID(state, PR_StateIDType._SWTID)

        '-- Retrieve NCW info
        BeginOfFiscalyear = FromDate
        EndOfFiscalyear = New Date(FromDate.Year, FromDate.Month + 1, 1).AddDays(-1)
        TextBox7.Text = GetNumberOfEmployeesSubjecttoSUIForState(BeginOfFiscalyear, EndOfFiscalyear, state, 0)
        EndOfFiscalyear = New Date(FromDate.Year, FromDate.Month + 2, 1).AddDays(-1)
        BeginOfFiscalyear = New Date(FromDate.Year, FromDate.Month + 1, 1)
        TextBox8.Text = GetNumberOfEmployeesSubjecttoSUIForState(BeginOfFiscalyear, EndOfFiscalyear, state, 0)
        BeginOfFiscalyear = New Date(FromDate.Year, FromDate.Month + 2, 1)
        EndOfFiscalyear = ToDate
        TextBox9.Text = GetNumberOfEmployeesSubjecttoSUIForState(BeginOfFiscalyear, EndOfFiscalyear, state, 0)

        '-- Retrieve Tax bracket
        SUITaxableWageCap = GetStateSetupInfo(g_Year, state, E_PRStateSetupInfo.SUITaxableWage)
        ' The taxable wage cap appears twice on the form and is also passed below as the cap when
        ' computing taxable wages.
        TextBox30.Text = FormatCurrency(SUITaxableWageCap, 0)
        TextBox31.Text = FormatCurrency(SUITaxableWageCap, 0)
        RateAfterDecimal = GetStateSetupInfo(g_Year, state, E_PRStateSetupInfo.RateAfterDecimal)
        TextBox32.Text = FormatCurrency(RateAfterDecimal, 0)

        ' The rate is rounded to two decimals through FormatNumber and converted back to Decimal.
        ' The contributions below therefore use the rounded rate.
        SUIRate1 = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 1), 2)
        ' Shows the percentage as a fraction and as a percent; for example, a rate of 1.2 displays
        ' as "0.0120 (1.20 %)".
        TextBox21.Text = FormatNumber(SUIRate1 / 100, 4) & " (" & FormatNumber(SUIRate1, 2) & " %)"

        SUIRate2 = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 2), 2)
        TextBox28.Text = FormatNumber(SUIRate2 / 100, 4) & " (" & FormatNumber(SUIRate2, 2) & " %)"

        SUIRate4 = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 4), 2)
        TextBox29.Text = FormatNumber(SUIRate4 / 100, 4) & " (" & FormatNumber(SUIRate4, 2) & " %)"

        '-- Retrieve W18
        TextBox10.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(FromDate, ToDate, state), 2)
        TextBox11.Text = FormatNumber(GetStateTaxableWagesForSUI(FromDate, ToDate, state, SUITaxableWageCap, Nothing), 2)
        ' Contribution equals taxable wages times the percent rate divided by 100; for example,
        ' 10,000.00 at 1.20 gives 120.00. The wages are parsed from the formatted text, so they
        ' carry its two-decimal rounding.
        TextBox14.Text = FormatNumber(((Decimal.Parse(TextBox11.Text) * SUIRate1) / 100), 2)
        TextBox19.Text = TextBox11.Text
        TextBox15.Text = FormatNumber(((Decimal.Parse(TextBox11.Text) * SUIRate2) / 100), 2)

        ' The second taxable-wage figure is computed with RateAfterDecimal in the cap argument,
        ' then charged at the fourth rate below.
        TextBox18.Text = FormatNumber(GetStateTaxableWagesForSUI(FromDate, ToDate, state, RateAfterDecimal, Nothing), 2)
        TextBox16.Text = FormatNumber(((Decimal.Parse(TextBox18.Text) * SUIRate4) / 100), 2)
        ' The total is the sum of the three contribution boxes as displayed, so each rounded
        ' amount is added rather than the unrounded products.
        TextBox17.Text = FormatNumber(Decimal.Parse(TextBox14.Text) + Decimal.Parse(TextBox15.Text) + Decimal.Parse(TextBox16.Text), 2)

        '-- Retrieve RI_TX_17 Flex grid
        Dim TotalDiffAmount As Decimal
        TotalDiffAmount = 0
        ' Fills the grid for the quarter; the value left in TotalDiffAmount after this call is
        ' what the form shows.
        Retrieve_RI_TX_17_Infomation(C1FlexGrid1, TotalDiffAmount, FromDate, ToDate)
        TextBox20.Text = FormatNumber(TotalDiffAmount, 2)
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click

        PrintReport()

    End Sub

    ''' <summary>
    ''' Builds the PDF entirely from the form's current controls. Each page position is the
    ''' control's location scaled by xrate and yrate. Moving a text box in the designer therefore
    ''' moves its printed value.
    ''' </summary>
    Private Sub PrintReport()

        Dim Font_10 As New Font(g_FontName, 11)
        Dim Font_10_Bold As New Font(g_FontName, 11, FontStyle.Bold)

        C1PdfDocument1.Clear()

        Dim pdfDoc As String
        Dim g_CompanyPath As String

        g_CompanyPath = g_strDatabasePath & g_strMyCompanyID & "\"
        pdfDoc = g_CompanyPath & "Print.pdf"
        Dim Left As Integer = 0
        Dim top As Integer = 0
        ' Converts form pixel offsets to page units; for example, a box at (400, 200) prints at
        ' (290, 140).
        Dim xrate As Single = 0.725F
        Dim yrate As Single = 0.7F
        Dim rect As RectangleF = C1PdfDocument1.PageRectangle
        Dim format As New StringFormat()
        Dim imgPrint As System.Drawing.Image = Nothing

        Try
            ' Child control locations shift while the panel is scrolled. Scrolling back to the top
            ' makes the locations read below match the unscrolled layout.
            If Me.C1PictureBox1.Bounds.Location.Y < 0 Then
                Me.SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            If g_Year = 2021 Then
                imgPrint = My.Resources.RI_TX17_21
            End If
            If g_Year = 2022 Then
                imgPrint = My.Resources.RI_TX17_22
            End If
            If g_Year = 2023 Then
                imgPrint = My.Resources.RI_TX17_23
            End If
            C1PdfDocument1.DrawImage(imgPrint, C1PdfDocument1.PageRectangle)

            format.LineAlignment = StringAlignment.Center
            format.Alignment = StringAlignment.Near

            ''Print Company Info
            rect = New RectangleF(Left, top, 1000, 25)
            rect.Y = top + TextBox1.Location.Y * yrate
            rect.X = Left + TextBox1.Location.X * xrate
            C1PdfDocument1.DrawString(TextBox1.Text, Font_10, Brushes.Black, rect, format)

            rect.Y = top + TextBox2.Location.Y * yrate
            C1PdfDocument1.DrawString(TextBox2.Text, Font_10, Brushes.Black, rect, format)

            rect.Y = top + TextBox3.Location.Y * yrate
            C1PdfDocument1.DrawString(TextBox3.Text, Font_10, Brushes.Black, rect, format)

            rect.Y = top + TextBox27.Location.Y * yrate
            rect.X = Left + TextBox27.Location.X * xrate
            C1PdfDocument1.DrawString(TextBox27.Text, Font_10, Brushes.Black, rect, format)

            rect.X = Left + TextBox5.Location.X * xrate
            C1PdfDocument1.DrawString(TextBox5.Text, Font_10_Bold, Brushes.Black, rect, format)

            rect.X = Left + TextBox6.Location.X * xrate
            C1PdfDocument1.DrawString(TextBox6.Text, Font_10, Brushes.Black, rect, format)

            rect.X = Left + TextBox7.Location.X * xrate
            rect.Y = top + TextBox7.Location.Y * yrate
            C1PdfDocument1.DrawString(TextBox7.Text, Font_10, Brushes.Black, rect, format)

            rect.X = Left + TextBox8.Location.X * xrate
            C1PdfDocument1.DrawString(TextBox8.Text, Font_10, Brushes.Black, rect, format)

            rect.X = Left + TextBox9.Location.X * xrate
            C1PdfDocument1.DrawString(TextBox9.Text, Font_10, Brushes.Black, rect, format)

            rect.Y = top + TextBox21.Location.Y * yrate
            rect.X = Left + TextBox21.Location.X * xrate
            C1PdfDocument1.DrawString(TextBox21.Text, Font_10_Bold, Brushes.Black, rect, format)

            ' Amounts use a 100-wide rectangle with far alignment, so numbers are right-justified
            ' inside the 100 units that start at the box's scaled X.
            rect = New RectangleF(Left, top, 100, 25)
            format.Alignment = StringAlignment.Far
            rect.X = Left + TextBox10.Location.X * xrate
            rect.Y = top + TextBox10.Location.Y * yrate
            C1PdfDocument1.DrawString(TextBox10.Text, Font_10, Brushes.Black, rect, format)

            rect.Y = top + TextBox11.Location.Y * yrate
            C1PdfDocument1.DrawString(TextBox11.Text, Font_10, Brushes.Black, rect, format)

            rect.Y = top + TextBox19.Location.Y * yrate
            C1PdfDocument1.DrawString(TextBox19.Text, Font_10, Brushes.Black, rect, format)

            rect.Y = top + TextBox18.Location.Y * yrate
            C1PdfDocument1.DrawString(TextBox18.Text, Font_10, Brushes.Black, rect, format)

            rect.X = Left + TextBox14.Location.X * xrate
            rect.Y = top + TextBox14.Location.Y * yrate
            C1PdfDocument1.DrawString(TextBox14.Text, Font_10, Brushes.Black, rect, format)

            rect.Y = top + TextBox15.Location.Y * yrate
            C1PdfDocument1.DrawString(TextBox15.Text, Font_10, Brushes.Black, rect, format)

            rect.Y = top + TextBox16.Location.Y * yrate
            C1PdfDocument1.DrawString(TextBox16.Text, Font_10, Brushes.Black, rect, format)

            rect.Y = top + TextBox17.Location.Y * yrate
            C1PdfDocument1.DrawString(TextBox17.Text, Font_10, Brushes.Black, rect, format)

            rect.X = Left + TextBox20.Location.X * xrate
            rect.Y = top + TextBox20.Location.Y * yrate
            C1PdfDocument1.DrawString(TextBox20.Text, Font_10, Brushes.Black, rect, format)

            '-- Retrieve RI_TX_17 Flex grid
            Dim TotalDiffAmount As Decimal
            Dim RowNumber As Integer
            Dim Top_Diff As Integer
            TotalDiffAmount = 0
            RowNumber = 0
            ' Each grid row prints 23 units below the previous one, starting from the
            ' TextBox22/TextBox23 positions; for example, row index 2 is offset by 46.
            Top_Diff = 23 ' default
            For x = 0 To C1FlexGrid1.Rows.Count - 1
                ' The rectangle and alignment are reset on every row, because the previous row
                ' switched them to the narrow, right-aligned settings.
                rect = New RectangleF(Left, top, 1000, 25)
                format.LineAlignment = StringAlignment.Center
                format.Alignment = StringAlignment.Near

                rect.Y = top + TextBox22.Location.Y * yrate + Top_Diff * RowNumber
                rect.X = Left + TextBox22.Location.X * xrate
                ' Concatenating "" turns an empty cell into an empty string before drawing;
                ' columns 2, 4 and 5 are upper-cased.
                C1PdfDocument1.DrawString(C1FlexGrid1(x, 1) & "", Font_10, Brushes.Black, rect, format)

                rect.X = Left + TextBox26.Location.X * xrate
                C1PdfDocument1.DrawString(C1FlexGrid1(x, 2).ToString.ToUpper, Font_10, Brushes.Black, rect, format)

                rect.X = Left + TextBox24.Location.X * xrate
                C1PdfDocument1.DrawString(C1FlexGrid1(x, 4).ToString.ToUpper, Font_10, Brushes.Black, rect, format)

                rect.X = Left + TextBox25.Location.X * xrate
                C1PdfDocument1.DrawString(C1FlexGrid1(x, 5).ToString.ToUpper, Font_10, Brushes.Black, rect, format)

                rect = New RectangleF(Left, top, 100, 25)
                format.Alignment = StringAlignment.Far
                rect.Y = top + TextBox23.Location.Y * yrate + Top_Diff * RowNumber
                rect.X = Left + TextBox23.Location.X * xrate
                C1PdfDocument1.DrawString(C1FlexGrid1(x, 3).ToString, Font_10, Brushes.Black, rect, format)

                TotalDiffAmount = TotalDiffAmount + C1FlexGrid1(x, 4)
                RowNumber = RowNumber + 1
            Next

            ' The file lives in the company folder under the database path and is overwritten on
            ' every print.
            C1PdfDocument1.Save(pdfDoc)
            StartAndWaitProcess(pdfDoc)

        Catch exp As Exception
            MsgBox("Error : " & exp.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            If System.IO.File.Exists(pdfDoc) Then My.Computer.FileSystem.DeleteFile(pdfDoc)
            If imgPrint IsNot Nothing Then imgPrint.Dispose()
            format.Dispose()
            Font_10.Dispose()
            Font_10_Bold.Dispose()
        End Try

    End Sub
End Class
