' Fills a quarterly unemployment contribution form from stored payroll data and prints it to a
' temporary PDF. On load, RetrieveInfomation works out the quarter's first and last day from
' g_Year and g_Quarter, then fills the text boxes and the employee wage grid from company,
' preparer, state setup and wage lookups. Several totals are computed from the formatted text of
' other boxes, so their order matters. ActPrint_Click draws the form image and every box's text at
' its on-screen position into C1PdfDocument1, saves and opens the file, then deletes it and
' releases the fonts and image collected in m_PrintResources.
Imports C1.C1Pdf

Imports System.IO.File
Imports System.IO

Class SC_UCE_120
#Region "Initial Setup"
    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Close()
    End Sub

    Private Sub SC_UCE_120_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The form takes the program-wide visual style before any data is loaded.
        Me.VisualStyle = g_ProgramVisualStyle
        Call RetrieveInfomation()

    End Sub
#End Region

#Region "Retrieve Infomation"
    Private Sub RetrieveInfomation()

        Dim StateID As String = g_strState

        Dim iYear As String = CType(g_Year, String)

        Dim iQuarter As String = CType(g_Quarter, String)

        ' The quarter's first month is 3 × quarter − 2, so quarter 3 starts on day 1 of month 7.
        Dim iStartDateOfQuarter As Date = New DateTime(Val(iYear), (3 * Val(iQuarter)) - 2, 1)

        ' Day 1 of the quarter's third month, plus one month, minus one day, gives the quarter's
        ' last day. For quarter 3 that is day 1 of month 9, then day 1 of month 10, then the last
        ' day of month 9.
        Dim iEndDateOfQuarter As Date = (New DateTime(iStartDateOfQuarter.Year, iStartDateOfQuarter.Month + 2, 1)).AddMonths(1).AddDays(-1)

        Dim CompanyTable As Hashtable = New Hashtable

        ' RetrieveCompanyInfomation fills CompanyTable under integer keys 0 to 7, which the lines
        ' below read by position.
        Call RetrieveCompanyInfomation(CompanyTable)

        TextBox2.Text = CompanyTable(1) 'Company Name


        TextBox21.Text = CompanyTable(0)    'Company Phone
        TextBox22.Text = CompanyTable(1)    'Company Name
        TextBox23.Text = CompanyTable(2)    'Company street Address
        TextBox24.Text = CompanyTable(3)    'Company City, State and Zip
        TextBox25.Text = CompanyTable(4)    'Company FEIN
        ' Keys 5, 6 and 7 are joined with " - " into one printed identifier.
        TextBox26.Text = CompanyTable(5) & " - " & CompanyTable(6) & " - " & CompanyTable(7)  'Unemployment Compensation ID

        TextBox3.Text = Module_Main.GetStateID(StateID, PR_StateIDType._SUIID)   'State Unemployment Account No.
        ' TextBox19 and TextBox20 repeat the account number and period so they print in a second
        ' place on the form.
        TextBox19.Text = TextBox3.Text

        TextBox4.Text = iEndDateOfQuarter.ToShortDateString   'Report Period
        TextBox20.Text = TextBox4.Text

        Dim TotalWages As Decimal = 0D

        ' Fills C1FlexGrid1 with one row per employee and returns the wage sum through TotalWages
        ' by reference.
        Call Retrieve_SC_UCE_120A_Infomation(C1FlexGrid1, TotalWages, iStartDateOfQuarter, iEndDateOfQuarter)

        TextBox1.Text = FormatNumber(TotalWages, 2) 'Total

        TextBox5.Text = C1FlexGrid1.Rows.Count.ToString 'Total Number of Employees

        ' The first page lists 11 grid rows and each continuation page lists 26. With 37 rows the
        ' remainder is 26, which divides evenly, so 26/26 + 1 = 2 pages. With 38 rows the
        ' remainder is 27, giving Int(27/26) + 2 = 3 pages.
        If C1FlexGrid1.Rows.Count > 11 Then
            TextBox7.Text = IIf(((C1FlexGrid1.Rows.Count - 11) Mod 26) = 0, ((C1FlexGrid1.Rows.Count - 11) / 26) + 1, Int((C1FlexGrid1.Rows.Count - 11) / 26) + 2)
        Else
            TextBox7.Text = "1"
        End If

        Dim iSUIRate As Decimal = GetStateSetupInfo(g_Year, StateID, 3)

        ' Both rates are rounded to two decimals here and treated as percentages below.
        Dim EEResWases As Decimal = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 1), 2)

        Dim ERResWases As Decimal = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 2), 2)

        '-------------------------------------------------------------------------------------------------------------------
        Dim FirstDayOfEmpFounMonth1 As Date
        Dim LastDayOfEmpFounMonth1 As Date

        'Month 1
        FirstDayOfEmpFounMonth1 = iStartDateOfQuarter
        ' Month 1 runs from the quarter start to the day before day 1 of the next month.
        LastDayOfEmpFounMonth1 = (New DateTime(iStartDateOfQuarter.Year, iStartDateOfQuarter.Month + 1, 1)).AddDays(-1)
        TextBox29.Text = Module_Main.GetNumberOfEmployeesSubjecttoSUIForState(FirstDayOfEmpFounMonth1, LastDayOfEmpFounMonth1, StateID, 0)

        'Month 2
        LastDayOfEmpFounMonth1 = (New DateTime(iStartDateOfQuarter.Year, iStartDateOfQuarter.Month + 2, 1)).AddDays(-1)
        ' Month 2 runs from day 1 of the quarter's second month to the day before day 1 of its
        ' third month. For quarter 3 that is month 8.
        FirstDayOfEmpFounMonth1 = New DateTime(iStartDateOfQuarter.Year, iStartDateOfQuarter.Month + 1, 1)
        TextBox30.Text = Module_Main.GetNumberOfEmployeesSubjecttoSUIForState(FirstDayOfEmpFounMonth1, LastDayOfEmpFounMonth1, StateID, 0)

        'Month 3
        FirstDayOfEmpFounMonth1 = New DateTime(iStartDateOfQuarter.Year, iStartDateOfQuarter.Month + 2, 1)
        ' Month 3 ends on the quarter end computed above.
        LastDayOfEmpFounMonth1 = iEndDateOfQuarter
        TextBox31.Text = Module_Main.GetNumberOfEmployeesSubjecttoSUIForState(FirstDayOfEmpFounMonth1, LastDayOfEmpFounMonth1, StateID, 0)

        '-------------------------------------------------------------------------------------------------------------------

        TextBox27.Text = DateAndTime.Now.ToShortDateString()

        ' Subject wages for the quarter in this state, shown with two decimals and later parsed
        ' back from this text.
        TextBox10.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(iStartDateOfQuarter, iEndDateOfQuarter, StateID), 2)

        TextBox12.Text = FormatNumber(GetStateTaxableWagesForSUI(iStartDateOfQuarter, iEndDateOfQuarter, StateID, iSUIRate, Nothing), 2) 'Total Taxable Wages

        ' A stored rate of 0.5 is shown as 0.005000. Six decimals keep the multiplication below
        ' from losing precision.
        TextBox32.Text = FormatNumber(EEResWases / 100, 6)
        TextBox33.Text = FormatNumber(ERResWases / 100, 6)

        ' The excess is subject wages minus taxable wages. It is read back from the formatted
        ' boxes, so TextBox10 and TextBox12 must be filled first. TextBox9 repeats it for a second
        ' print position.
        TextBox11.Text = FormatNumber(Decimal.Parse(TextBox10.Text) - Decimal.Parse(TextBox12.Text), 2) 'Total Wages in Excess of Taxable Wage Bases
        TextBox9.Text = TextBox11.Text

        ' Each contribution is taxable wages times the rate text. For example, 10,000.00 ×
        ' 0.005000 = 50.00.
        TextBox13.Text = FormatNumber(Decimal.Parse(TextBox12.Text) * Decimal.Parse(TextBox32.Text), 2) 'Employee Contribution for Period
        TextBox14.Text = FormatNumber(Decimal.Parse(TextBox12.Text) * Decimal.Parse(TextBox33.Text), 2) 'Employer Contribution for Period.

        TextBox15.Text = "Total from continuation of SC-UCE-120A"
        TextBox16.Text = "Form(s) were attached."
        TextBox17.Text = "This report is TRUE"
        ' The total due is the sum of the two contributions already rounded to cents.
        TextBox18.Text = FormatNumber((Decimal.Parse(TextBox13.Text) + Decimal.Parse(TextBox14.Text)), 2)


        Dim PreparerInfo As Hashtable = New Hashtable

        Call RetrievePreparerInformation(PreparerInfo)

        TextBox27.Text = DateAndTime.Now.ToShortDateString()
        ' Key 16 of the preparer table supplies the contact line.
        TextBox28.Text = PreparerInfo(16) 'Contact Information

    End Sub

#End Region

#Region "Print Data to PDF file"
    Private Sub ActPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActPrint.Click

        ' The document is emptied first so a previous print's page is not carried into this file.
        C1PdfDocument1.Clear()

        ' The PDF is written under the company's REPORTTEMP folder inside the database path.
        Dim iReportTemp As String = (g_strDatabasePath & g_strMyCompanyID & "\REPORTTEMP\")

        Dim _PDACopyReportFilePath_ As String = iReportTemp & "WithholdingGARFSC120AForm" & ".pdf"

        Try

            PrintPage()
            ' The folder part is everything before the last slash or backslash. CreateDirectory
            ' makes any missing folders and leaves existing ones alone.
            IO.Directory.CreateDirectory(_PDACopyReportFilePath_.Substring(0, _PDACopyReportFilePath_.LastIndexOfAny({"\"c, "/"c})))
            C1PdfDocument1.Save(_PDACopyReportFilePath_)
            StartAndWaitProcess(_PDACopyReportFilePath_)

        Catch ex As Exception
            MsgBox("Print:" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The temporary PDF is deleted after StartAndWaitProcess returns or after any failure,
            ' so no copy stays on disk.
            If Exists(_PDACopyReportFilePath_) Then
                My.Computer.FileSystem.DeleteFile(_PDACopyReportFilePath_)
            End If
            ' The document is cleared before the resources it drew with are released.
            Call C1PdfDocument1.Clear()
            DisposePrintResources(m_PrintResources)
        End Try

    End Sub

    ' The fonts and the form image the page draws with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)


    ''' <summary>
    ''' Draws the form image and then each value at its on-screen control position, scaled to PDF
    ''' points. Moving a text box in the designer moves where it prints. Any error inside is
    ''' passed on to ActPrint_Click, so a partly drawn page is not saved.
    ''' </summary>
    Private Sub PrintPage()

        ' Only the 11-point font is used for drawing. The other two fonts are created and released
        ' along with it.
        Dim Text_Font88 As Font
        Dim Text_Font80 As Font
        Dim Text_Font112 As Font

        Text_Font88 = New System.Drawing.Font("Arial", 11)
        Text_Font80 = New System.Drawing.Font("Arial", 8)
        Text_Font112 = New System.Drawing.Font("Arial", 12)

        Dim iPrintX As Integer = 0
        Dim iPrintY As Integer = 0
        ' Control coordinates are multiplied by these factors to get PDF points. A box at X = 500
        ' prints at X = 360.
        Dim fx As Single = 0.72
        Dim fY As Single = 0.69

        Dim _TextBoxBounds_ As RectangleF = C1PdfDocument1.PageRectangle
        Dim _StringFormat As New StringFormat
        Dim g_Total As Decimal = 0D
        Dim FormImage As Image = Nothing
        Try

            Dim Bounds As Rectangle = C1PictureBox1.Bounds
            Dim LoctionPoint As Point = Bounds.Location

            ' A negative picture box position means the panel is scrolled. Scrolling back to the
            ' top makes the control locations read below match the unscrolled layout.
            If LoctionPoint.Y < 0 Then
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            'Add Image to pdf file

            FormImage = My.Resources.SC_UCE_120_101

            ' The scanned form image fills the whole page, and all text is drawn over it.
            C1PdfDocument1.DrawImage(FormImage, C1PdfDocument1.PageRectangle)

            _StringFormat.LineAlignment = StringAlignment.Center
            _StringFormat.Alignment = StringAlignment.Near

            _TextBoxBounds_ = New RectangleF(iPrintX, iPrintY, 1000, 25)
            ' TextBox3 and TextBox4 reuse TextBox2's row, and only their X changes.
            _TextBoxBounds_.Y = iPrintY + (TextBox2.Location.Y * fY)
            _TextBoxBounds_.X = iPrintX + (TextBox2.Location.X * fx)
            C1PdfDocument1.DrawString(TextBox2.Text, Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            _TextBoxBounds_.X = iPrintX + (TextBox3.Location.X * fx)
            C1PdfDocument1.DrawString(TextBox3.Text, Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            _TextBoxBounds_.X = iPrintX + (TextBox4.Location.X * fx)
            C1PdfDocument1.DrawString(TextBox4.Text, Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            '----------------------------------------------------------------------------------------------------

            _TextBoxBounds_.Y = iPrintY + (TextBox7.Location.Y * fY)
            _TextBoxBounds_.X = iPrintX + (TextBox7.Location.X * fx)
            C1PdfDocument1.DrawString(TextBox7.Text, Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            _TextBoxBounds_.X = iPrintX + (TextBox5.Location.X * fx)
            C1PdfDocument1.DrawString(TextBox5.Text, Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            ' At most 11 grid rows (indexes 0 to 10) go on this page, which matches the first-page
            ' count behind TextBox7.
            If C1FlexGrid1.Rows.Count > 0 Then
                Dim idx As Integer = 0
                Dim CurrentCol As Integer = 0

                Dim D1 As Integer = 1
                ' Each grid row prints 23 points below the previous one, starting at TextBox6's
                ' scaled position.
                Dim Y As Integer = 23

                For iRow As Integer = 0 To 10

                    _TextBoxBounds_ = New RectangleF(iPrintX, iPrintY, 1000, 25)
                    _StringFormat.LineAlignment = StringAlignment.Center
                    _StringFormat.Alignment = StringAlignment.Near

                    _TextBoxBounds_.Y = iPrintY + (TextBox6.Location.Y * fY) + (Y * idx)
                    ' Column 1 prints 10 points and column 2 prints 150 points to the right of
                    ' TextBox6's X.
                    _TextBoxBounds_.X = iPrintX + (TextBox6.Location.X * fx) + 10
                    If Not IsNothing(C1FlexGrid1.Item(iRow, 1)) Then
                        C1PdfDocument1.DrawString(C1FlexGrid1.Item(iRow, 1).ToString, Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)
                    End If

                    _TextBoxBounds_.X = iPrintX + (TextBox6.Location.X * fx) + 150
                    If Not IsNothing(C1FlexGrid1.Item(iRow, 2)) Then
                        C1PdfDocument1.DrawString(C1FlexGrid1.Item(iRow, 2).ToString, Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)
                    End If

                    '--------------------------------------------------
                    _TextBoxBounds_ = New RectangleF(iPrintX, iPrintY, 90, 25)
                    ' Amounts use a 90-point box aligned Far, so their right edges line up at
                    ' TextBox1's X plus 90.
                    _StringFormat.Alignment = StringAlignment.Far

                    _TextBoxBounds_.Y = iPrintY + (TextBox6.Location.Y * fY) + (Y * idx)
                    _TextBoxBounds_.X = iPrintX + (TextBox1.Location.X * fx)

                    If Not IsNothing(C1FlexGrid1.Item(iRow, 3)) Then
                        C1PdfDocument1.DrawString(C1FlexGrid1.Item(iRow, 3).ToString.Replace("$", ""), Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)
                        ' g_Total adds up only the amounts printed on this page, with "$" removed
                        ' and converted by Val. It prints at TextBox8.
                        g_Total = g_Total + (Val(C1FlexGrid1.Item(iRow, 3).ToString.Replace("$", "")))
                    End If

                    idx = idx + 1
                    ' The loop stops at the grid's last row, so a grid with 5 rows prints rows 0
                    ' to 4.
                    If iRow = CType(C1FlexGrid1.Rows.Count - 1, Integer) Then
                        Exit For
                    End If

                Next
            End If

            ' The format is reset to left alignment for the company block after the right-aligned
            ' amounts.
            _TextBoxBounds_ = New RectangleF(iPrintX, iPrintY, 1000, 25)
            _StringFormat.LineAlignment = StringAlignment.Center
            _StringFormat.Alignment = StringAlignment.Near

            _TextBoxBounds_.Y = iPrintY + (TextBox22.Location.Y * fY)
            _TextBoxBounds_.X = iPrintX + (TextBox22.Location.X * fx)
            C1PdfDocument1.DrawString(TextBox22.Text, Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            _TextBoxBounds_.X = iPrintX + (TextBox19.Location.X * fx)
            C1PdfDocument1.DrawString(TextBox19.Text, Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            _TextBoxBounds_.X = iPrintX + (TextBox20.Location.X * fx)
            C1PdfDocument1.DrawString(TextBox20.Text, Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            _TextBoxBounds_.X = iPrintX + (TextBox21.Location.X * fx)
            C1PdfDocument1.DrawString(TextBox21.Text, Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            _TextBoxBounds_.Y = iPrintY + (TextBox23.Location.Y * fY)
            _TextBoxBounds_.X = iPrintX + (TextBox23.Location.X * fx)
            C1PdfDocument1.DrawString(TextBox23.Text, Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            ' TextBox24 to TextBox26 keep TextBox23's X and change only their row.
            _TextBoxBounds_.Y = iPrintY + (TextBox24.Location.Y * fY)
            C1PdfDocument1.DrawString(TextBox24.Text, Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            _TextBoxBounds_.Y = iPrintY + (TextBox25.Location.Y * fY)
            C1PdfDocument1.DrawString(TextBox25.Text, Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            _TextBoxBounds_.Y = iPrintY + (TextBox26.Location.Y * fY)
            C1PdfDocument1.DrawString(TextBox26.Text, Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            '----------------------------------------------------------------------------------------------------

            _TextBoxBounds_.Y = iPrintY + (TextBox29.Location.Y * fY)
            ' The three monthly employee counts share TextBox29's row.
            _TextBoxBounds_.X = iPrintX + (TextBox29.Location.X * fx)
            C1PdfDocument1.DrawString(TextBox29.Text, Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            _TextBoxBounds_.X = iPrintX + (TextBox30.Location.X * fx)
            C1PdfDocument1.DrawString(TextBox30.Text, Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            _TextBoxBounds_.X = iPrintX + (TextBox31.Location.X * fx)
            C1PdfDocument1.DrawString(TextBox31.Text, Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            '------------------------------------------------------------------------------------------------------

            _TextBoxBounds_ = New RectangleF(iPrintX, iPrintY, 90, 25)
            _StringFormat.Alignment = StringAlignment.Far

            _TextBoxBounds_.Y = iPrintY + (TextBox9.Location.Y * fY)
            _TextBoxBounds_.X = iPrintX + (TextBox9.Location.X * fx)
            ' "$" is stripped from printed amounts in case formatting added a currency sign.
            C1PdfDocument1.DrawString(TextBox9.Text.Replace("$", ""), Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            _TextBoxBounds_.Y = iPrintY + (TextBox8.Location.Y * fY)
            _TextBoxBounds_.X = iPrintX + (TextBox8.Location.X * fx)
            C1PdfDocument1.DrawString(FormatNumber(g_Total, , TriState.UseDefault, TriState.UseDefault, TriState.UseDefault).ToString.Replace("$", ""), Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            ' TextBox1 and TextBox10 to TextBox18 all print at TextBox8's X, each on its own row.
            _TextBoxBounds_.Y = iPrintY + (TextBox1.Location.Y * fY)
            C1PdfDocument1.DrawString(TextBox1.Text.Replace("$", ""), Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            _TextBoxBounds_.Y = iPrintY + (TextBox10.Location.Y * fY)
            C1PdfDocument1.DrawString(TextBox10.Text.Replace("$", ""), Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            _TextBoxBounds_.Y = iPrintY + (TextBox11.Location.Y * fY)
            C1PdfDocument1.DrawString(TextBox11.Text.Replace("$", ""), Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            _TextBoxBounds_.Y = iPrintY + (TextBox12.Location.Y * fY)
            C1PdfDocument1.DrawString(TextBox12.Text.Replace("$", ""), Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            _TextBoxBounds_.Y = iPrintY + (TextBox13.Location.Y * fY)
            C1PdfDocument1.DrawString(TextBox13.Text.Replace("$", ""), Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            _TextBoxBounds_.Y = iPrintY + (TextBox14.Location.Y * fY)
            C1PdfDocument1.DrawString(TextBox14.Text.Replace("$", ""), Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            _TextBoxBounds_.Y = iPrintY + (TextBox15.Location.Y * fY)
            C1PdfDocument1.DrawString(TextBox15.Text.Replace("$", ""), Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            _TextBoxBounds_.Y = iPrintY + (TextBox16.Location.Y * fY)
            C1PdfDocument1.DrawString(TextBox16.Text.Replace("$", ""), Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            _TextBoxBounds_.Y = iPrintY + (TextBox17.Location.Y * fY)
            C1PdfDocument1.DrawString(TextBox17.Text.Replace("$", ""), Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            _TextBoxBounds_.Y = iPrintY + (TextBox18.Location.Y * fY)
            C1PdfDocument1.DrawString(TextBox18.Text.Replace("$", ""), Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)


            '-------------------------------------------------------------------------------------------------------------

            _TextBoxBounds_ = New RectangleF(iPrintX, iPrintY, 60, 25)
            ' The rates get a narrower 60-point right-aligned box.
            _StringFormat.Alignment = StringAlignment.Far

            _TextBoxBounds_.Y = iPrintY + (TextBox32.Location.Y * fY)
            _TextBoxBounds_.X = iPrintX + (TextBox32.Location.X * fx)
            C1PdfDocument1.DrawString(TextBox32.Text.Replace("$", ""), Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

            _TextBoxBounds_.Y = iPrintY + (TextBox33.Location.Y * fY)
            ' TextBox33 reuses TextBox32's X.
            C1PdfDocument1.DrawString(TextBox33.Text.Replace("$", ""), Text_Font88, Brushes.Black, _TextBoxBounds_, _StringFormat)

        Finally
            ' The fonts and image are queued in Finally, so ActPrint_Click releases whatever was
            ' created even when drawing fails partway.
            m_PrintResources.AddRange(New IDisposable() {FormImage, Text_Font88, Text_Font80, Text_Font112})
        End Try
    End Sub

#End Region

    Private Sub SC_UCE_120_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Pressing Enter moves focus to the next control by sending a Tab key.
        If e.KeyCode = Keys.Enter Then
            Call SendKeys.Send("{Tab}")
        End If
    End Sub
End Class
