''' <summary>
''' Loads a quarterly state wage report into the form's text boxes when the form opens. On Print, it
''' stamps those same values onto a full-page image of the paper form and saves the result as a PDF.
''' RetrieveInfomation gathers company details, the state ID, the quarter's dates, monthly employee
''' counts and wage totals through helpers keyed by the global state and year, and derives the
''' excess wages and the tax amount itself. PrintReport reads only the text boxes' text and
''' on-screen positions, so it relies on that load having run.
''' </summary>
Friend Class VA_FC_20

    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The visual style is applied before the data is loaded, so the form is already styled when
    ''' its fields are filled.
    ''' </summary>
    Private Sub VA_FC_20_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        VisualStyle = g_ProgramVisualStyle

        RetrieveInfomation()
    End Sub

    ''' <summary>
    ''' Every field is computed once here at load; editing a text box afterwards changes what
    ''' PrintReport draws, but not the derived totals.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim _State As String = g_strState
        Dim htComInfo As Hashtable
        Dim strStateSUI As String
        Dim strYear As String = g_Year

        htComInfo = New Hashtable
        Dim dblStateSUIrate As Decimal = 0

        ' The helper fills the hashtable under integer keys. Key 2 is not read, and key 0 goes to
        ' TextBox8 rather than the first box.
        RetrieveCompanyInfomation(htComInfo)
        TextBox1.Text = htComInfo(1)
        TextBox2.Text = htComInfo(3)
        TextBox3.Text = htComInfo(4)
        TextBox4.Text = htComInfo(5)
        TextBox5.Text = htComInfo(6)
        TextBox6.Text = htComInfo(7)
        TextBox8.Text = htComInfo(0)
        TextBox7.Text = GetStateID(_State, PR_StateIDType._SUIID)

        Dim QuarterFirstDay As Date = GetDateForReport(TelmeTec._QuarterFirstDay)
        Dim QuarterLastDay As Date = GetDateForReport(TelmeTec._QuarterLastDay)
        Dim QuarterDueDay As Date = GetDateForReport(TelmeTec._QuarterDueDay)
        Dim QuarterDelinquentDay As Date = GetDateForReport(TelmeTec._QuarterDelinquentDay)

        TextBox9.Text = Format(QuarterLastDay, "MM/dd/yyyy")
        strStateSUI = _State
        ' The value is treated as a percentage, because each use below divides it by 100.
        dblStateSUIrate = GetStateTaxesInfo(strStateSUI, strYear, 1)

        '=================================================================
        '        1st month  
        Dim fdDate As Date
        Dim ldDate As Date

        fdDate = QuarterFirstDay
        ' The day before the first of the next month is the last day of the first month. For a
        ' quarter starting 04/01, this gives 05/01 minus one day, which is 04/30. The Month + 1
        ' and Month + 2 arithmetic needs QuarterFirstDay.Month to be at most 10; otherwise the
        ' Date constructor throws.
        ldDate = New Date(QuarterFirstDay.Year, QuarterFirstDay.Month + 1, 1).AddDays(-1)

        TextBox10.Text = GetNumberOfEmployeesSubjecttoSUIForState(fdDate, ldDate, _State, 0)

        '=================================================================
        '        2nd month  
        ldDate = New Date(QuarterFirstDay.Year, QuarterFirstDay.Month + 2, 1).AddDays(-1)
        fdDate = New Date(QuarterFirstDay.Year, QuarterFirstDay.Month + 1, 1)

        TextBox11.Text = GetNumberOfEmployeesSubjecttoSUIForState(fdDate, ldDate, _State, 0)

        '=================================================================
        '        3rd month  
        fdDate = New Date(QuarterFirstDay.Year, QuarterFirstDay.Month + 2, 1)
        ldDate = QuarterLastDay

        TextBox12.Text = GetNumberOfEmployeesSubjecttoSUIForState(fdDate, ldDate, _State, 0)

        '==========================================================================
        Dim dblStateTaxCapPerEmp As Single
        ' The per-employee cap is stored as a Single and passed on to the taxable-wages
        ' calculation.
        dblStateTaxCapPerEmp = GetStateSetupInfo(g_Year, _State, 2)

        ' A rate of 2.5 is shown as 0.0250.
        TextBox22.Text = FormatNumber(dblStateSUIrate / 100, 4)
        TextBox13.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(QuarterFirstDay, QuarterLastDay, _State), 2)

        TextBox15.Text = FormatNumber(GetStateTaxableWagesForSUI(QuarterFirstDay, QuarterLastDay, _State, dblStateTaxCapPerEmp, Nothing), 2)
        ' The excess wages are parsed back from the formatted text, so they use the values already
        ' rounded to two places. For example, 12,000.00 total minus 9,000.00 taxable gives
        ' 3,000.00.
        TextBox14.Text = FormatNumber(Decimal.Parse(TextBox13.Text) - Decimal.Parse(TextBox15.Text), 2)

        ' The tax is based on the rounded taxable text. For example, 9,000.00 at a rate of 2.5
        ' gives 225.00.
        TextBox16.Text = FormatNumber((Decimal.Parse(TextBox15.Text) * dblStateSUIrate) / 100, 2)
        ' These three lines are fixed zero values padded with leading spaces.
        TextBox17.Text = ("                                                       0")
        TextBox18.Text = ("                                                       0")
        TextBox19.Text = ("                                                       0")
        ' Both remaining totals repeat the computed tax, since the three lines above contribute
        ' zero.
        TextBox20.Text = TextBox16.Text
        TextBox21.Text = TextBox16.Text

    End Sub

    Private Sub ActPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActPrint.Click
        PrintReport()

    End Sub

    Private Sub PrintReport()

        Dim lfont As Font
        lfont = New Font(My.Resources.Constants.FontName, 14)

        Me.C1PictureBox1.Focus()
        ' Clearing removes anything drawn by an earlier print, so each click starts from an empty
        ' page.
        Me.C1PdfDocument1.Clear()
        Dim sfilename As String
        ' The parts are joined by plain concatenation, so g_strDatabasePath must already end with
        ' a path separator.
        sfilename = g_strDatabasePath & g_strMyCompanyID & "\" & Constants._FORMS_FOLDER
        Dim PdfFile As String = sfilename & Constants._VA_FC_20_FORMS

        Dim x = 0
        Dim y = 0
        Dim BaseXratio As Single
        Dim BaseYratio As Single
        ' These ratios map on-screen text box coordinates to PDF page coordinates. For example, a
        ' box at X = 400 is drawn at 290.
        BaseXratio = 0.725
        BaseYratio = 0.71
        Dim R As RectangleF = Me.C1PdfDocument1.PageRectangle
        Dim StringFormat As New StringFormat
        Dim m_Image = My.Resources.VA_FC21_20
        Try
            ' The form image is drawn first and covers the whole page, so every string drawn
            ' afterwards lands on top of it.
            Me.C1PdfDocument1.DrawImage(m_Image, Me.C1PdfDocument1.PageRectangle)
            StringFormat.LineAlignment = StringAlignment.Center
            StringFormat.Alignment = StringAlignment.Near
            ' For text fields, a wide left-aligned rectangle is used and vertically centred on the
            ' box's scaled Y.
            R = New RectangleF(x, y, 1000, 25)

            R.X = x + TextBox1.Location.X * BaseXratio
            R.Y = y + TextBox1.Location.Y * BaseYratio
            Me.C1PdfDocument1.DrawString(TextBox1.Text, lfont, Brushes.Black, R, StringFormat)

            ' R.X is not reset here, so TextBox2 and TextBox3 are drawn at TextBox1's X.
            R.Y = y + TextBox2.Location.Y * BaseYratio
            Me.C1PdfDocument1.DrawString(TextBox2.Text, lfont, Brushes.Black, R, StringFormat)

            R.Y = y + TextBox3.Location.Y * BaseYratio
            Me.C1PdfDocument1.DrawString(TextBox3.Text, lfont, Brushes.Black, R, StringFormat)

            R.Y = y + TextBox4.Location.Y * BaseYratio
            R.X = x + TextBox4.Location.X * BaseXratio
            Me.C1PdfDocument1.DrawString(TextBox4.Text, lfont, Brushes.Black, R, StringFormat)

            R.Y = y + TextBox5.Location.Y * BaseYratio
            R.X = x + TextBox5.Location.X * BaseXratio
            Me.C1PdfDocument1.DrawString(TextBox5.Text, lfont, Brushes.Black, R, StringFormat)

            R.Y = y + TextBox6.Location.Y * BaseYratio
            R.X = x + TextBox6.Location.X * BaseXratio
            Me.C1PdfDocument1.DrawString(TextBox6.Text, lfont, Brushes.Black, R, StringFormat)

            R.X = x + TextBox7.Location.X * BaseXratio
            R.Y = y + TextBox7.Location.Y * BaseYratio
            Me.C1PdfDocument1.DrawString(TextBox7.Text, lfont, Brushes.Black, R, StringFormat)

            R.Y = y + TextBox8.Location.Y * BaseYratio
            R.X = x + TextBox8.Location.X * BaseXratio
            Me.C1PdfDocument1.DrawString(TextBox8.Text, lfont, Brushes.Black, R, StringFormat)

            R.X = x + TextBox9.Location.X * BaseXratio
            R.Y = y + TextBox9.Location.Y * BaseYratio
            Me.C1PdfDocument1.DrawString(TextBox9.Text, lfont, Brushes.Black, R, StringFormat)

            R.Y = y + TextBox10.Location.Y * BaseYratio
            R.X = x + TextBox10.Location.X * BaseXratio
            Me.C1PdfDocument1.DrawString(TextBox10.Text, lfont, Brushes.Black, R, StringFormat)

            ' R.Y is kept from TextBox10, so the three monthly counts share one row.
            R.X = x + TextBox11.Location.X * BaseXratio
            Me.C1PdfDocument1.DrawString(TextBox11.Text, lfont, Brushes.Black, R, StringFormat)

            R.X = x + TextBox12.Location.X * BaseXratio
            Me.C1PdfDocument1.DrawString(TextBox12.Text, lfont, Brushes.Black, R, StringFormat)

            R.Y = y + TextBox22.Location.Y * BaseYratio
            R.X = x + TextBox22.Location.X * BaseXratio
            Me.C1PdfDocument1.DrawString(TextBox22.Text, lfont, Brushes.Black, R, StringFormat)

            ' Money fields switch to a 150-wide right-aligned rectangle, so amounts end at the
            ' same edge whatever their length.
            R = New RectangleF(x, y, 150, 25)
            StringFormat.Alignment = StringAlignment.Far
            R.X = x + TextBox13.Location.X * BaseXratio
            R.Y = y + TextBox13.Location.Y * BaseYratio
            ' TextBox13 and TextBox14 are reformatted here, so a value edited by hand is still
            ' printed with two decimals.
            Me.C1PdfDocument1.DrawString(FormatNumber(TextBox13.Text, 2), lfont, Brushes.Black, R, StringFormat)

            R.Y = y + TextBox14.Location.Y * BaseYratio
            Me.C1PdfDocument1.DrawString(FormatNumber(TextBox14.Text, 2), lfont, Brushes.Black, R, StringFormat)

            R.Y = y + TextBox15.Location.Y * BaseYratio
            Me.C1PdfDocument1.DrawString(TextBox15.Text, lfont, Brushes.Black, R, StringFormat)

            R.Y = y + TextBox16.Location.Y * BaseYratio
            Me.C1PdfDocument1.DrawString(TextBox16.Text, lfont, Brushes.Black, R, StringFormat)

            R.Y = y + TextBox17.Location.Y * BaseYratio
            Me.C1PdfDocument1.DrawString(TextBox17.Text, lfont, Brushes.Black, R, StringFormat)

            R.Y = y + TextBox18.Location.Y * BaseYratio
            Me.C1PdfDocument1.DrawString(TextBox18.Text, lfont, Brushes.Black, R, StringFormat)

            R.Y = y + TextBox19.Location.Y * BaseYratio
            Me.C1PdfDocument1.DrawString(TextBox19.Text, lfont, Brushes.Black, R, StringFormat)

            R.Y = y + TextBox20.Location.Y * BaseYratio
            Me.C1PdfDocument1.DrawString(TextBox20.Text, lfont, Brushes.Black, R, StringFormat)

            R.Y = y + TextBox21.Location.Y * BaseYratio
            Me.C1PdfDocument1.DrawString(TextBox21.Text, lfont, Brushes.Black, R, StringFormat)

            Me.C1PdfDocument1.Save(PdfFile)

            ' Once the PDF has been saved, it is handed to StartAndWaitProcess before cleanup
            ' runs.
            StartAndWaitProcess(PdfFile)

        Catch ex As Exception
            ' Any failure while drawing or saving is reported in a message box instead of closing
            ' the form.
            MsgBox("Err: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The Finally block deletes the PDF after the call returns or after an error, so no
            ' copy stays in the forms folder. It also disposes the font and image created above.
            If System.IO.File.Exists(PdfFile) = True Then
                My.Computer.FileSystem.DeleteFile(PdfFile)
            End If
            lfont.Dispose()
            m_Image.Dispose()
        End Try


    End Sub

End Class
