''' <summary>
''' Builds a quarterly state SUI wage report on a form and prints it as a PDF. On load,
''' RetrieveInfomation works out the quarter's dates from the global year and quarter. It fills the
''' text boxes with company details, employee counts for each month, subject, excess and taxable
''' wages, and the tax computed from the rate. PrintReport reads only those text boxes, so the two
''' methods share their data through the form controls rather than through fields. PrintReport draws
''' a background image and then each box's text onto one page, saves it, passes it to
''' StartAndWaitProcess and then deletes it.
''' </summary>
Friend Class NE_UI11T
    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub NE_UI11T_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        ' PrintReport reads the text back from the boxes filled here, so it prints whatever they
        ' hold when printing starts.
        RetrieveInfomation()
    End Sub

    Private Sub RetrieveInfomation()
        Dim strState As String
        Dim strYear As String
        Dim strQuarter As String
        Dim ReportDate As Date
        Dim EndOfQuarter1 As Date
        Dim EndOfQuarter2 As Date
        Dim EndOfQuarter3 As Date
        Dim d_WagesPaid As Date


        Dim SUIRate As Decimal
        Dim SUI_Temp As Decimal

        Dim Hash_CompanyInfo As Hashtable


        strState = g_strState
        strYear = g_Year
        strQuarter = g_Quarter

        ' Quarter q starts in month 3q-2, so quarter 2 gives the first of April. Val turns a
        ' non-numeric year or quarter into 0, and then the Date constructor throws on the
        ' resulting month.
        ReportDate = New Date(CInt(Val(strYear)), CInt(3 * Val(strQuarter) - 2), 1)
        ' Month+2 is the quarter's last month, at most 12, so the constructor stays in range. Its
        ' first day plus one month minus one day is the quarter's last day, for example the 30th
        ' of June for quarter 2.
        EndOfQuarter1 = New Date(ReportDate.Year, ReportDate.Month + 2, 1).AddMonths(1).AddDays(-1)
        ' Two months past the first day of the quarter's last month, minus a day; for quarter 2
        ' this is the end of July.
        EndOfQuarter3 = New Date(ReportDate.Year, ReportDate.Month + 2, 1).AddMonths(2).AddDays(-1)

        TextBox11.Text = Format(EndOfQuarter3, "MM/dd/yyyy")

        Hash_CompanyInfo = New Hashtable
        ' RetrieveCompanyInfomation fills the table passed in, and the values are then read by the
        ' integer keys 0 to 3 and 5 to 7.
        RetrieveCompanyInfomation(Hash_CompanyInfo)

        ' Company Info
        TextBox1.Text = Hash_CompanyInfo(1)
        TextBox2.Text = Hash_CompanyInfo(2)
        TextBox3.Text = Hash_CompanyInfo(3)


        ' Company State ID
        TextBox4.Text = Hash_CompanyInfo(5) & "-" & Hash_CompanyInfo(6) & "-" & Hash_CompanyInfo(7)

        TextBox8.Text = Hash_CompanyInfo(0)
        TextBox5.Text = strYear
        TextBox6.Text = strQuarter

        TextBox7.Text = GetStateID(strState, PR_StateIDType._SUIID)

        ' Number of Employees
        d_WagesPaid = ReportDate
        ' First month of the quarter runs from ReportDate to the day before the next month begins,
        ' for example the 1st to the 30th of April for quarter 2.
        EndOfQuarter2 = New Date(ReportDate.Year, ReportDate.Month + 1, 1).AddDays(-1)
        TextBox9.Text = GetNumberOfEmployeesSubjecttoSUIForState(d_WagesPaid, EndOfQuarter2, strState, 0)

        ' Second month runs from the first of month+1 to the day before month+2 begins.
        EndOfQuarter2 = New Date(ReportDate.Year, ReportDate.Month + 2, 1).AddDays(-1)
        d_WagesPaid = New Date(ReportDate.Year, ReportDate.Month + 1, 1)
        TextBox10.Text = GetNumberOfEmployeesSubjecttoSUIForState(d_WagesPaid, EndOfQuarter2, strState, 0)

        d_WagesPaid = New Date(ReportDate.Year, ReportDate.Month + 2, 1)
        ' Third month ends on the quarter's last day, already held in EndOfQuarter1, so the three
        ' ranges cover the quarter with no gap or overlap.
        EndOfQuarter2 = EndOfQuarter1
        TextBox11.Text = GetNumberOfEmployeesSubjecttoSUIForState(d_WagesPaid, EndOfQuarter2, strState, 0)

        'Wages
        SUIRate = GetStateSetupInfo(g_Year, strState, 2)
        ' The rate is used as a percent (divided by 100 below) and is rounded to the three places
        ' it is shown with.
        SUI_Temp = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 1), 3)

        ' Subject wages cover the whole quarter, from ReportDate through EndOfQuarter1, and are
        ' shown to two places.
        TextBox12.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(ReportDate, EndOfQuarter1, strState), 2)
        ' Taxable wages are computed with SUIRate from state setup item 2, and Nothing is passed
        ' as the last argument.
        TextBox14.Text = FormatNumber(GetStateTaxableWagesForSUI(ReportDate, EndOfQuarter1, strState, SUIRate, Nothing), 2)
        ' Excess wages are computed from the two displayed, already rounded strings.
        ' Decimal.Parse's default style accepts the thousands separators that FormatNumber
        ' inserts, for example 12,500.00 - 10,000.00 = 2,500.00.
        TextBox13.Text = FormatNumber(Decimal.Parse(TextBox12.Text) - Decimal.Parse(TextBox14.Text), 2)
        TextBox15.Text = FormatNumber(SUI_Temp, 3)
        ' Tax is the displayed taxable wages times the three-place rate taken as a percent, so
        ' 10,000.00 at 2.700 gives 270.00.
        TextBox16.Text = FormatNumber((Decimal.Parse(TextBox14.Text) * SUI_Temp) / 100, 2)

        ' These two boxes are always zero here, so the total in TextBox19 equals the computed tax.
        TextBox17.Text = "0.00"
        TextBox18.Text = "0.00"
        TextBox19.Text = TextBox16.Text
    End Sub

#Region "Print Report"
    Private Sub ActPrint_Click(sender As Object, e As EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub

    Private Sub PrintReport()
        Dim NewFont As Font
        Dim BoldNewFont As Font

        ' Font family names come from LanguageManager strings, and the sizes are in points.
        NewFont = New Font(LanguageManager.GetString(1263428), 11)
        BoldNewFont = New Font(LanguageManager.GetString(1263454), 9)

        ' Clearing the document makes each print start from an empty PDF.
        C1PdfDocument1.Clear()

        Dim strOutputFileName As String
        Dim strPhysicalName As String
        Dim x As Integer
        Dim y As Integer
        Dim FactorWidth As Single
        Dim FactorHeight As Single

        ' The output path is the database folder plus the company ID and fixed name parts; the
        ' same file is removed in Finally.
        strOutputFileName = g_strDatabasePath & g_strMyCompanyID & LanguageManager.GetString(1263480)

        strPhysicalName = strOutputFileName & LanguageManager.GetString(1263486)

        x = 0
        y = 0

        ' These factors scale a control's form Location onto page coordinates; x and y stay 0, so
        ' they add no offset.
        FactorWidth = 0.725
        FactorHeight = 0.71

        Dim r As RectangleF
        r = C1PdfDocument1.PageRectangle

        Dim sff As New StringFormat()
        Dim bmp As Image = Nothing

        Try
            ' Force to scroll to the left-top corner
            If (C1PictureBox1.Bounds.Location.Y < 0) Then
                ' The panel is scrolled back to its origin before any control positions are read
                ' below.
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            bmp = My.Resources.NE_UI11T
            ' The form image is drawn first over the whole page, so the text drawn afterwards lies
            ' on top of it.
            C1PdfDocument1.DrawImage(bmp, C1PdfDocument1.PageRectangle)

            sff.LineAlignment = StringAlignment.Center
            sff.Alignment = StringAlignment.Near
            ' Left-aligned fields use a 1000-wide, 25-high rectangle, centred vertically, placed
            ' at each control's scaled position. Where only X is changed, the field reuses the
            ' previous row's Y.
            r = New RectangleF(x, y, 1000, 25)
            r.Y = y + TextBox5.Location.Y * FactorHeight
            r.X = x + TextBox5.Location.X * FactorWidth
            C1PdfDocument1.DrawString(TextBox5.Text, NewFont, Brushes.Black, r, sff)

            r.X = x + TextBox6.Location.X * FactorWidth
            C1PdfDocument1.DrawString(TextBox6.Text, NewFont, Brushes.Black, r, sff)

            r.Y = y + TextBox1.Location.Y * FactorHeight
            r.X = x + TextBox1.Location.X * FactorWidth
            C1PdfDocument1.DrawString(TextBox1.Text, NewFont, Brushes.Black, r, sff)

            r.Y = y + TextBox2.Location.Y * FactorHeight
            C1PdfDocument1.DrawString(TextBox2.Text, NewFont, Brushes.Black, r, sff)

            r.Y = y + TextBox3.Location.Y * FactorHeight
            C1PdfDocument1.DrawString(TextBox3.Text, NewFont, Brushes.Black, r, sff)

            r.Y = y + TextBox4.Location.Y * FactorHeight
            C1PdfDocument1.DrawString(TextBox4.Text, NewFont, Brushes.Black, r, sff)

            r.X = x + TextBox7.Location.X * FactorWidth
            r.Y = y + TextBox7.Location.Y * FactorHeight
            C1PdfDocument1.DrawString(TextBox7.Text, NewFont, Brushes.Black, r, sff)

            r.Y = y + TextBox8.Location.Y * FactorHeight
            C1PdfDocument1.DrawString(TextBox8.Text, NewFont, Brushes.Black, r, sff)

            r.X = x + TextBox9.Location.X * FactorWidth
            r.Y = y + TextBox9.Location.Y * FactorHeight
            C1PdfDocument1.DrawString(TextBox9.Text, NewFont, Brushes.Black, r, sff)

            r.X = x + TextBox10.Location.X * FactorWidth
            C1PdfDocument1.DrawString(TextBox10.Text, NewFont, Brushes.Black, r, sff)

            r.X = x + TextBox11.Location.X * FactorWidth
            C1PdfDocument1.DrawString(TextBox11.Text, NewFont, Brushes.Black, r, sff)

            r.X = x + TextBox15.Location.X * FactorWidth
            r.Y = y + TextBox15.Location.Y * FactorHeight
            C1PdfDocument1.DrawString(TextBox15.Text, NewFont, Brushes.Black, r, sff)


            ' TextBox20 to TextBox23 are printed as they stand, since RetrieveInfomation does not
            ' set them.
            r.Y = y + TextBox20.Location.Y * FactorHeight
            r.X = x + TextBox20.Location.X * FactorWidth
            C1PdfDocument1.DrawString(TextBox20.Text, NewFont, Brushes.Black, r, sff)
            r.X = x + TextBox21.Location.X * FactorWidth
            C1PdfDocument1.DrawString(TextBox21.Text, NewFont, Brushes.Black, r, sff)
            r.X = x + TextBox22.Location.X * FactorWidth
            C1PdfDocument1.DrawString(TextBox22.Text, NewFont, Brushes.Black, r, sff)
            r.X = x + TextBox23.Location.X * FactorWidth
            C1PdfDocument1.DrawString(TextBox23.Text, NewFont, Brushes.Black, r, sff)

            ' Amount fields use a 110-wide rectangle with Far alignment, so the figures end at one
            ' right edge. All of them keep TextBox12's X.
            r = New RectangleF(x, y, 110, 25)

            sff.Alignment = StringAlignment.Far
            r.X = x + TextBox12.Location.X * FactorWidth
            r.Y = y + TextBox12.Location.Y * FactorHeight
            C1PdfDocument1.DrawString(TextBox12.Text, NewFont, Brushes.Black, r, sff)

            r.Y = y + TextBox13.Location.Y * FactorHeight
            C1PdfDocument1.DrawString(TextBox13.Text, NewFont, Brushes.Black, r, sff)

            r.Y = y + TextBox14.Location.Y * FactorHeight
            C1PdfDocument1.DrawString(TextBox14.Text, NewFont, Brushes.Black, r, sff)


            r.Y = y + TextBox16.Location.Y * FactorHeight
            C1PdfDocument1.DrawString(TextBox16.Text, NewFont, Brushes.Black, r, sff)

            r.Y = y + TextBox17.Location.Y * FactorHeight
            C1PdfDocument1.DrawString(TextBox17.Text, NewFont, Brushes.Black, r, sff)

            r.Y = y + TextBox18.Location.Y * FactorHeight
            C1PdfDocument1.DrawString(TextBox18.Text, NewFont, Brushes.Black, r, sff)

            r.Y = y + TextBox19.Location.Y * FactorHeight
            C1PdfDocument1.DrawString(TextBox19.Text, NewFont, Brushes.Black, r, sff)

            ' The file is saved only after every draw call succeeds, and the saved path is what
            ' StartAndWaitProcess receives.
            C1PdfDocument1.Save(strPhysicalName)
            StartAndWaitProcess(strPhysicalName)

        Catch ex As Exception
            ' Any failure in drawing, saving or launching is shown with the exception message, and
            ' Finally still runs afterwards.
            MsgBox(LanguageManager.GetString(1263514) & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The PDF is deleted whether or not printing succeeded, so it exists only until
            ' StartAndWaitProcess returns.
            If IO.File.Exists(strPhysicalName) Then
                My.Computer.FileSystem.DeleteFile(strPhysicalName)
            End If
            ' bmp starts as Nothing, so it is disposed only if the resource image was loaded.
            If bmp IsNot Nothing Then bmp.Dispose()
            sff.Dispose()
            NewFont.Dispose()
            BoldNewFont.Dispose()
        End Try

    End Sub


#End Region

End Class
