' Computes state payroll tax amounts for a chosen date range and draws them, with company and
' preparer details, onto a one-page PDF over an embedded form image. On load it fills the company
' lines, the state ID and the preparer fields, and sets both date editors from GetDateForReport.
' RetrieveInfomation does the arithmetic: it loads the start year's rates and wage limits into
' shared fields, gets taxable wages from Calculate_CA_TaxInfo, and writes the results into
' TextBox3 through TextBox9. ActPrint_Click prints whatever those boxes hold at that moment, so a
' recalculation must run before printing.
Option Strict Off
Option Explicit On

Imports C1.Win.C1Input
Imports C1.C1Pdf

Public NotInheritable Class CA_DE88
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' State code used for every lookup in this form: the state ID, the tax rates and limits, and
    ''' the wage calculation.
    ''' </summary>
    Private m_txtState As String = GetStateCodes(Utility.StateCode._CA)

    ''' <summary>
    ''' Filled from the preparer hashtable on load and read only when printing.
    ''' </summary>
    Private m_ReportPreparerBy As String = String.Empty
    Private m_ReportPreparerPhone As String = String.Empty

    ''' <summary>
    ''' Percent rates and wage limits written by RetrieveStateTaxesInformation and read by
    ''' RetrieveInfomation, which must load them before it does any arithmetic.
    ''' </summary>
    Private dblSUIRate As Single = 0
    Private dblSDIRate As Single = 0
    Private dblETTRate As Single = 0

    Private dblLimitSUI As Single = 0
    Private dblLimitSDI As Single = 0

    ''' <summary>
    ''' Recomputes every amount box from the two date editors. Nothing happens unless both editors
    ''' hold text.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim dblTaxableWages As Double = 0D
        If c1DateEdit1.Text.Length > 0 And C1DateEdit2.Text.Length > 0 Then
            Dim FromDate As Date = CDate(c1DateEdit1.Text)
            Dim EndDate As Date = CDate(C1DateEdit2.Text)
            ' Pushes the end to 23:59 of the same day, so a day-only end value at midnight still
            ' covers that whole day's records.
            EndDate = EndDate.AddHours(23) : EndDate = EndDate.AddMinutes(59)
            ' Rates and limits come from the start date's year only, even when the range crosses
            ' into the next year.
            Dim txtYear As String = Date.Parse(CStr(c1DateEdit1.Value)).Year
            Call RetrieveStateTaxesInformation(txtYear)

            Dim hstTemp As New Hashtable
            ' The SUI and SDI limits go in, and taxable wages come back in the hashtable: key 1
            ' feeds both the SUI and ETT lines, and key 2 feeds the SDI line.
            Call Calculate_CA_TaxInfo(FromDate, EndDate, m_txtState, dblLimitSUI, dblLimitSDI, hstTemp)
            ' Wages are rounded to cents before the rate is applied. For example, 10000 taxable at
            ' a 3.4 rate gives 10000 * 3.4 / 100 = 340.00.
            dblTaxableWages = FormatNumber(hstTemp(1), 2)

            TextBox3.Text = FormatNumber((dblTaxableWages * dblSUIRate / 100), 2)
            TextBox4.Text = FormatNumber((dblTaxableWages * dblETTRate / 100), 2)

            dblTaxableWages = FormatNumber(hstTemp(2), 2)
            TextBox5.Text = FormatNumber((dblTaxableWages * dblSDIRate / 100), 2)


            ' The amount withheld for the state is totalled over the same range through the
            ' _StateWT deduction type.
            TextBox6.Text = FormatNumber(GetTotalWithheldAmountForDE9(FromDate, EndDate, PR_DeductionDefault._StateWT))
            TextBox7.Text = "0.00"
            TextBox8.Text = "0.00"

            ' The total adds only boxes 3 to 6. Boxes 7 and 8 are set to zero just above but are
            ' not included in this sum.
            TextBox9.Text = FormatNumber(Double.Parse(TextBox3.Text) + Double.Parse(TextBox4.Text) + Double.Parse(TextBox5.Text) + Double.Parse(TextBox6.Text), 2)
        End If
    End Sub

    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Nothing here fills the amount boxes. Setting the date values raises no KeyPress, so the
    ''' amounts stay empty until Enter is pressed in a date editor or a radio button becomes
    ''' checked.
    ''' </summary>
    Private Sub CA_DE88_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Any exception while loading is discarded, and Finally still restores the cursor.
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.VisualStyle = Utility.g_ProgramVisualStyle

            Dim hstCompanyInfo As New Hashtable
            Call RetrieveCompanyInfomation(hstCompanyInfo)
            TextBox1.Text = hstCompanyInfo(1)
            TextBox2.Text = hstCompanyInfo(2)
            ' The SUI-type state ID is shown here and printed three times: as is, with dashes
            ' removed, and in the lower block.
            TextBox10.Text = GetStateID(m_txtState, PR_StateIDType._SUIID)


            Dim hstPreparerInfo As New Hashtable
            Call RetrievePreparerInformation(hstPreparerInfo)
            ' Preparer name and phone are read from keys 13 and 16 of the hashtable that
            ' RetrievePreparerInformation fills.
            m_ReportPreparerBy = hstPreparerInfo(13)
            m_ReportPreparerPhone = hstPreparerInfo(16)

            c1DateEdit1.Value = GetDateForReport(TelmeTec._QuarterFirstDay)
            C1DateEdit2.Value = GetDateForReport(TelmeTec._QuarterLastDay)
        Catch ex As Exception
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Each call selects one value by its numeric index for this state and year, and the results
    ''' are stored as Single.
    ''' </summary>
    Private Sub RetrieveStateTaxesInformation(ByVal strYear As String)
        dblSUIRate = GetStateTaxesInfo(m_txtState, strYear, 1)
        dblETTRate = GetStateTaxesInfo(m_txtState, strYear, 2)
        dblSDIRate = GetStateTaxesInfo(m_txtState, strYear, 4)
        dblLimitSUI = GetStateTaxesInfo(m_txtState, strYear, 3)
        dblLimitSDI = GetStateTaxesInfo(m_txtState, strYear, 5)
    End Sub

    ''' <summary>
    ''' Builds the PDF at absolute point positions, saves it under the company folder, hands it to
    ''' StartAndWaitProcess, and deletes the file in Finally.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActPrint.Click
        Dim pdfPath As String
        Dim logoPath As String = "WindowsApplication_PR.de88.gif"
        Dim drwFont As Font = New Drawing.Font("Verdana", 11)
        Dim drwFont1 As Font = New Drawing.Font("Verdana", 8)
        C1PdfDocument1.Clear()

        Dim RptName As String = Utility.g_strDatabasePath & Utility.g_strMyCompanyID & "\"
        pdfPath = RptName & "CA_DE88.pdf"
        Dim xCoordinates As Integer = 0
        Dim yCoordinates As Integer = 0

        Dim rectPg1 As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat
        Dim stream As System.IO.Stream = Nothing
        Dim img As Image = Nothing

        ' draw logo
        If Len(logoPath) Then
            ' The image comes from a manifest resource embedded in the running assembly and is
            ' drawn to fill the whole page as the background.
            stream = _
                    System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(logoPath)
            img = Image.FromStream(stream)
            C1PdfDocument1.DrawImage(img, rectPg1, ContentAlignment.MiddleCenter, ImageSizeModeEnum.Clip)
        End If

        Try
            Dim rec As Rectangle = Me.C1PictureBox1.Bounds
            Dim loc As Point = rec.Location

            ' If the preview panel is scrolled so the picture box sits above the visible area, the
            ' scroll is reset to the top.
            If (loc.Y < 0) Then
                Me.SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            Dim dtDate As Date = CDate(C1DateEdit2.Value)

            ' Gives the quarter of the end date's month. For example, month 8 gives (8 - 1) \ 3 +
            ' 1 = 3, and month 12 gives 4.
            Dim iQuarter As Integer = (dtDate.Month - 1) \ 3 + 1

            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            ' Left-aligned text boxes are 1000 wide and 25 high, with each field placed by moving
            ' X and Y.
            rectPg1 = New RectangleF(xCoordinates, yCoordinates, 1000, 25)
            rectPg1.Y = yCoordinates + 45
            rectPg1.X = xCoordinates + 145
            C1PdfDocument1.DrawString(Format(CDate(C1DateEdit2.Value), "MM/dd/yyyy"), drwFont, Brushes.Black, rectPg1, sf)
            ' Each radio button that is checked puts an X at x 330 on its own row (y 45, 72, 88 or
            ' 104), and again at y 450 further down.
            If RadioButton0.Checked Then
                rectPg1.X = xCoordinates + 330
                C1PdfDocument1.DrawString("X", drwFont, Brushes.Black, rectPg1, sf)
            End If

            rectPg1.Y = yCoordinates + 72
            rectPg1.X = xCoordinates + 60
            C1PdfDocument1.DrawString(TextBox1.Text, drwFont, Brushes.Black, rectPg1, sf)
            If RadioButton1.Checked Then
                rectPg1.X = xCoordinates + 330
                C1PdfDocument1.DrawString("X", drwFont, Brushes.Black, rectPg1, sf)
            End If

            rectPg1.X = xCoordinates + 60
            rectPg1.Y = yCoordinates + 88
            C1PdfDocument1.DrawString(TextBox2.Text, drwFont, Brushes.Black, rectPg1, sf)
            If RadioButton2.Checked Then
                rectPg1.X = xCoordinates + 330
                C1PdfDocument1.DrawString("X", drwFont, Brushes.Black, rectPg1, sf)
            End If

            rectPg1.X = xCoordinates + 60
            rectPg1.Y = yCoordinates + 104
            C1PdfDocument1.DrawString("0.00", drwFont, Brushes.Black, rectPg1, sf)
            If RadioButton3.Checked Then
                rectPg1.X = xCoordinates + 330
                C1PdfDocument1.DrawString("X", drwFont, Brushes.Black, rectPg1, sf)
            End If

            rectPg1.Y = yCoordinates + 140
            rectPg1.X = xCoordinates + 90
            C1PdfDocument1.DrawString(TextBox10.Text, drwFont, Brushes.Black, rectPg1, sf)

            rectPg1.X = xCoordinates + 300
            ' The start date and the quarter number are joined with no separator between them.
            C1PdfDocument1.DrawString(Format(CDate(c1DateEdit1.Value), "MM/dd/yyyy") & iQuarter.ToString, drwFont, Brushes.Black, rectPg1, sf)

            rectPg1.Y = yCoordinates + 200
            rectPg1.X = xCoordinates + 195
            C1PdfDocument1.DrawString(TextBox10.Text.Replace("-", ""), drwFont, Brushes.Black, rectPg1, sf)

            rectPg1.Y = yCoordinates + 240
            rectPg1.X = xCoordinates + 40
            C1PdfDocument1.DrawString(m_ReportPreparerBy, drwFont, Brushes.Black, rectPg1, sf)
            rectPg1.X = xCoordinates + 195
            C1PdfDocument1.DrawString(m_ReportPreparerPhone, drwFont, Brushes.Black, rectPg1, sf)

            rectPg1.Y = yCoordinates + 380
            rectPg1.X = xCoordinates + 60
            C1PdfDocument1.DrawString(TextBox1.Text, drwFont, Brushes.Black, rectPg1, sf)
            rectPg1.X = xCoordinates + 500
            C1PdfDocument1.DrawString(TextBox10.Text, drwFont, Brushes.Black, rectPg1, sf)

            rectPg1.Y = yCoordinates + 400
            rectPg1.X = xCoordinates + 60
            C1PdfDocument1.DrawString(TextBox1.Text, drwFont, Brushes.Black, rectPg1, sf)
            rectPg1.X = xCoordinates + 500
            C1PdfDocument1.DrawString(C1DateEdit2.Text, drwFont, Brushes.Black, rectPg1, sf)

            rectPg1.Y = yCoordinates + 420
            rectPg1.X = xCoordinates + 60
            C1PdfDocument1.DrawString(TextBox1.Text, drwFont, Brushes.Black, rectPg1, sf)
            rectPg1.X = xCoordinates + 500
            C1PdfDocument1.DrawString(iQuarter.ToString & " Quarter of " & CDate(c1DateEdit1.Value).Year.ToString, drwFont, Brushes.Black, rectPg1, sf)

            rectPg1.Y = yCoordinates + 450
            If RadioButton0.Checked Then
                rectPg1.X = xCoordinates + 120
                C1PdfDocument1.DrawString("X", drwFont, Brushes.Black, rectPg1, sf)
            End If
            If RadioButton1.Checked Then
                rectPg1.X = xCoordinates + 290
                C1PdfDocument1.DrawString("X", drwFont, Brushes.Black, rectPg1, sf)
            End If
            If RadioButton2.Checked Then
                rectPg1.X = xCoordinates + 390
                C1PdfDocument1.DrawString("X", drwFont, Brushes.Black, rectPg1, sf)
            End If
            If RadioButton3.Checked Then
                rectPg1.X = xCoordinates + 510
                C1PdfDocument1.DrawString("X", drwFont, Brushes.Black, rectPg1, sf)
            End If

            ' The amounts are switched to right-aligned boxes 110 wide, so their right edge sits
            ' at x 520. The rows are 21 points apart, starting at y 46.
            rectPg1 = New RectangleF(xCoordinates, yCoordinates, 110, 25)
            sf.Alignment = StringAlignment.Far
            rectPg1.X = xCoordinates + 410
            rectPg1.Y = yCoordinates + 46
            ' UpdateStringField reformats each amount with _FormatOne before drawing, while the
            ' lower block prints the raw box text.
            C1PdfDocument1.DrawString(UpdateStringField(TextBox3.Text, AME_PrintFormatString._FormatOne), drwFont, Brushes.Black, rectPg1, sf)
            rectPg1.Y = yCoordinates + 67
            C1PdfDocument1.DrawString(UpdateStringField(TextBox4.Text, AME_PrintFormatString._FormatOne), drwFont, Brushes.Black, rectPg1, sf)
            rectPg1.Y = yCoordinates + 88
            C1PdfDocument1.DrawString(UpdateStringField(TextBox5.Text, AME_PrintFormatString._FormatOne), drwFont, Brushes.Black, rectPg1, sf)
            rectPg1.Y = yCoordinates + 109
            C1PdfDocument1.DrawString(UpdateStringField(TextBox6.Text, AME_PrintFormatString._FormatOne), drwFont, Brushes.Black, rectPg1, sf)
            rectPg1.Y = yCoordinates + 130
            C1PdfDocument1.DrawString(UpdateStringField(TextBox7.Text, AME_PrintFormatString._FormatOne), drwFont, Brushes.Black, rectPg1, sf)
            rectPg1.Y = yCoordinates + 151
            C1PdfDocument1.DrawString(UpdateStringField(TextBox8.Text, AME_PrintFormatString._FormatOne), drwFont, Brushes.Black, rectPg1, sf)
            rectPg1.Y = yCoordinates + 172
            C1PdfDocument1.DrawString(UpdateStringField(TextBox9.Text, AME_PrintFormatString._FormatOne), drwFont, Brushes.Black, rectPg1, sf)

            ' sf is still right-aligned at this point, so the lower copy of the amounts lines up
            ' on its right edge at x 260, with rows 20 points apart.
            rectPg1.X = xCoordinates + 150
            rectPg1.Y = yCoordinates + 475
            C1PdfDocument1.DrawString(TextBox3.Text, drwFont, Brushes.Black, rectPg1, sf)
            rectPg1.Y = yCoordinates + 495
            C1PdfDocument1.DrawString(TextBox4.Text, drwFont, Brushes.Black, rectPg1, sf)
            rectPg1.Y = yCoordinates + 515
            C1PdfDocument1.DrawString(TextBox5.Text, drwFont, Brushes.Black, rectPg1, sf)
            rectPg1.Y = yCoordinates + 535
            C1PdfDocument1.DrawString(TextBox6.Text, drwFont, Brushes.Black, rectPg1, sf)
            rectPg1.Y = yCoordinates + 555
            C1PdfDocument1.DrawString(TextBox7.Text, drwFont, Brushes.Black, rectPg1, sf)
            rectPg1.Y = yCoordinates + 575
            C1PdfDocument1.DrawString(TextBox8.Text, drwFont, Brushes.Black, rectPg1, sf)
            rectPg1.Y = yCoordinates + 595
            C1PdfDocument1.DrawString(TextBox9.Text, drwFont, Brushes.Black, rectPg1, sf)


            C1PdfDocument1.Save(pdfPath)
            StartAndWaitProcess(pdfPath)
        Catch ex As Exception
            ' Any failure while drawing, saving or starting the viewer is shown in a message box
            ' instead of being raised.
            MsgBox("Can't print, " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            drwFont.Dispose()
            drwFont1.Dispose()
            If img IsNot Nothing Then img.Dispose()
            If stream IsNot Nothing Then stream.Dispose()
            ' The PDF is removed after StartAndWaitProcess returns, whether or not printing
            ' succeeded.
            If System.IO.File.Exists(pdfPath) Then
                My.Computer.FileSystem.DeleteFile(pdfPath)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' On Enter (character code 13), an invalid start date is cleared. If the start date is later
    ''' than a valid end date, the end date is cleared and no recalculation runs. Otherwise focus
    ''' moves on, and the amounts are recalculated only when the end date is also valid.
    ''' </summary>
    Private Sub c1DateEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles c1DateEdit1.KeyPress
        If Asc(e.KeyChar) = 13 Then
            If IsDate(c1DateEdit1.Text) Then
                If IsDate(C1DateEdit2.Text) Then
                    If CDate(c1DateEdit1.Text) > CDate(C1DateEdit2.Text) Then
                        C1DateEdit2.Clear()
                        Exit Sub
                    End If
                    SendKeys.Send("{TAB}")
                    Call RetrieveInfomation()
                Else
                    SendKeys.Send("{TAB}")
                End If
            Else
                c1DateEdit1.Clear()
            End If
        End If
    End Sub

    ''' <summary>
    ''' On Enter, an invalid end date is cleared. If the end date is earlier than the start date, it
    ''' is replaced with the start date, which gives a one-day range, and the amounts are
    ''' recalculated.
    ''' </summary>
    Private Sub C1DateEdit2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles C1DateEdit2.KeyPress
        If Asc(e.KeyChar) = 13 Then
            If IsDate(C1DateEdit2.Text) Then
                If IsDate(c1DateEdit1.Text) AndAlso CDate(c1DateEdit1.Text) > CDate(C1DateEdit2.Text) Then
                    C1DateEdit2.Text = c1DateEdit1.Text
                    SendKeys.Send("{TAB}")
                    Call RetrieveInfomation()
                Else
                    SendKeys.Send("{TAB}")
                    ' Recalculation needs a valid start date as well, because RetrieveInfomation
                    ' converts both editors' text.
                    If IsDate(c1DateEdit1.Text) Then Call RetrieveInfomation()
                End If
            Else
                C1DateEdit2.Clear()
            End If
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both for the button losing its check and for the one gaining it. The
    ''' Checked test means only one recalculation runs per switch.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked Then
            If IsDate(c1DateEdit1.Text) And IsDate(C1DateEdit2.Text) Then
                Call RetrieveInfomation()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This handler recalculates the same way when RadioButton0 becomes checked and both dates are
    ''' valid.
    ''' </summary>
    Private Sub RadioButton0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton0.CheckedChanged
        If RadioButton0.Checked Then
            If IsDate(c1DateEdit1.Text) And IsDate(C1DateEdit2.Text) Then
                Call RetrieveInfomation()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This handler recalculates the same way when RadioButton2 becomes checked and both dates are
    ''' valid.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then
            If IsDate(c1DateEdit1.Text) And IsDate(C1DateEdit2.Text) Then
                Call RetrieveInfomation()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This handler recalculates the same way when RadioButton3 becomes checked and both dates are
    ''' valid.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked Then
            If IsDate(c1DateEdit1.Text) And IsDate(C1DateEdit2.Text) Then
                Call RetrieveInfomation()
            End If
        End If
    End Sub

End Class
