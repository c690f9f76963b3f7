' Fills the NYS-45 form's text boxes for the global state, year and quarter, then prints page 1 of
' the form as a PDF drawn over the scanned form image. RetrieveInfomation writes the boxes in
' order because many later boxes are computed by parsing the text of earlier ones, so the steps
' cannot be reordered. ActPrint_Click runs the page printers, saves and opens the file, and then
' removes it. PrintPage_1 turns each control's position on the screen into a position on the page.
' It puts its fonts, formats and image into m_PrintResources, and ActPrint_Click disposes that
' list once the document is no longer needed.
Imports System.IO
Imports WindowsApplication_PR.CLS_Enumerations

Partial Friend Class NY_NYS_45_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Reads the payroll and state setup figures for Utility.g_Year and Utility.g_Quarter and
    ''' writes them into the boxes. Totals are read back with Double.Parse from the formatted box
    ''' text, so each box must be filled before any box that uses it.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim strState As String
        Dim hstbCompany As Hashtable
        Dim decMaximumContributionBase As Decimal
        Dim dtpStartDate, dtpEndDate As Date
        Dim dtpFromDate, dtpToDate As Date

        strState = Utility.g_strState

        ' The SUI and SWT identifiers come from the same lookup, and the type value chooses which
        ' one is returned.
        TextBox1.Text = GetStateID(strState, PR_StateIDType._SUIID)
        TextBox2.Text = GetStateID(strState, PR_StateIDType._SWTID)

        ' The withholding ID is repeated on the other pages through these copies.
        TextBox39.Text = TextBox2.Text
        TextBox73.Text = TextBox2.Text

        hstbCompany = New Hashtable
        RetrieveCompanyInfomation(hstbCompany)
        ' Key 1 of the company table gives the name shown in the header box.
        TextBox3.Text = hstbCompany.Item(1)

        Dim strYear As String = Utility.g_Year
        Dim strQuarter As String = Utility.g_Quarter
        ' Each quarter has its own header box, and only the box for the current quarter gets text.
        ' The others keep whatever they already held.
        Select Case strQuarter
            Case 1
                TextBox4.Text = "January, February and March - "
            Case 2
                TextBox5.Text = "April, May and June - "
            Case 3
                TextBox6.Text = "July, August and September - "
            Case 4
                TextBox7.Text = "October, November and December - "
        End Select

        ' Keeps the last two digits of the year, for example "2025" gives "25".
        TextBox8.Text = Mid(strYear, 3, 2)

        ' Finds the first month of the quarter as 3*q-2. For quarter 3 this is July, so the start
        ' is 2025-07-01.
        dtpStartDate = New Date(CInt(Val(strYear)), CInt(3 * Val(strQuarter) - 2), 1)
        ' Goes to the first day of the quarter's last month, adds one month and steps back one
        ' day. For quarter 3 of 2025 this gives 2025-09-30, and for quarter 4 it gives December 31
        ' with no month overflow.
        dtpEndDate = New Date(dtpStartDate.Year, dtpStartDate.Month + 2, 1).AddMonths(1).AddDays(-1)

        'First month
        dtpFromDate = dtpStartDate
        ' Each monthly employee count covers days 1 through 12 of that month, for example July 1
        ' to July 12.
        dtpToDate = New Date(dtpStartDate.Year, dtpStartDate.Month, 12)
        TextBox9.Text = GetNumberOfEmployeesSubjecttoSUIForState(dtpFromDate, dtpToDate, strState, 0)
        'Second month
        dtpFromDate = New Date(dtpStartDate.Year, dtpStartDate.Month + 1, 1)
        dtpToDate = New Date(dtpStartDate.Year, dtpStartDate.Month + 1, 12)
        TextBox10.Text = GetNumberOfEmployeesSubjecttoSUIForState(dtpFromDate, dtpToDate, strState, 0)
        'Third month
        dtpFromDate = New Date(dtpStartDate.Year, dtpStartDate.Month + 2, 1)
        dtpToDate = New Date(dtpStartDate.Year, dtpStartDate.Month + 2, 12)
        TextBox11.Text = GetNumberOfEmployeesSubjecttoSUIForState(dtpFromDate, dtpToDate, strState, 0)

        ' The year's wage cap is passed to the taxable-wage total so that wages above the cap are
        ' not counted.
        decMaximumContributionBase = GetStateSetupInfo(Utility.g_Year, strState, PR_State.StateSetupInfo._Maximum_Contribution_Base)

        ' The rate is shown with three decimals and is later treated as a percentage.
        TextBox32.Text = FormatNumber(GetStateSetupInfo(Utility.g_Year, strState, PR_State.StateSetupInfo._SUI_Rate), 3)

        'Box 34
        TextBox12.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(dtpStartDate, dtpEndDate, strState), 0)
        'Box 35
        TextBox14.Text = FormatNumber(GetStateTaxableWagesForSUI(dtpStartDate, dtpEndDate, strState, decMaximumContributionBase, Nothing), 0)
        'Box 36
        TextBox13.Text = FormatNumber(Double.Parse(TextBox12.Text) - Double.Parse(TextBox14.Text), 0)
        'Box 37a
        TextBox15.Text = FormatNumber(Double.Parse(TextBox14.Text) * Double.Parse(TextBox32.Text) / 100, 2)
        'Box 37b
        TextBox16.Text = FormatNumber(Double.Parse(TextBox14.Text) * Convert.ToDouble(ReEmploymentServiceFundRate), 2)
        'Box 37c
        TextBox31.Text = FormatNumber(Double.Parse(TextBox15.Text) + Double.Parse(TextBox16.Text), 2)

        'Box 38
        TextBox17.Text = "0.11"
        'Box 39
        TextBox18.Text = FormatNumber(Double.Parse(TextBox31.Text) + Double.Parse(TextBox17.Text), 2)

        'Box 40
        TextBox19.Text = "These entries must agree with the amount on your quarterly report for SUI, SDI, or SWF (Line 12)."
        'Box 41
        TextBox20.Text = TextBox18.Text

        'Box 42
        AddEmployeeSUIInfo()
        TextBox25.Text = TextBox82.Text
        TextBox26.Text = "Total amount due if deposits are not required"

        'Box 43
        Dim decTaxesDepositPaid As Decimal
        decTaxesDepositPaid = 0
        ' Deposits are the SWT total plus the local-tax total for the same quarter dates and
        ' state.
        decTaxesDepositPaid = GetTaxesDepositPaid(Utility.g_Year, dtpStartDate, dtpEndDate, PR_Subject._SWT, strState, 0) + GetTaxesDepositPaid(Utility.g_Year, dtpStartDate, dtpEndDate, PR_Subject._Local, strState, 0)
        TextBox27.Text = FormatNumber(decTaxesDepositPaid, 2)

        TextBox22.Text = "Less: Deposits credited against this amount"
        TextBox28.Text = TextBox27.Text

        TextBox23.Text = "Balance due (if negative, enclose a check)"
        TextBox24.Text = TextBox28.Text

        ' Only one of the two result boxes is written. For example, 500.00 due against 320.00
        ' deposited puts 180.00 in TextBox29. The reverse case puts the overpayment in TextBox30.
        If Double.Parse(TextBox25.Text) >= Double.Parse(TextBox24.Text) Then
            TextBox29.Text = FormatNumber(Double.Parse(TextBox25.Text) - Double.Parse(TextBox24.Text), 2)
        Else
            TextBox30.Text = FormatNumber(Double.Parse(TextBox24.Text) - Double.Parse(TextBox25.Text), 2)
        End If

        ' The grand total is summed only when both parts have text, which avoids Double.Parse
        ' failing on an empty box.
        If (TextBox20.Text.Length > 0) And (TextBox29.Text.Length > 0) Then
            TextBox33.Text = FormatNumber(Double.Parse(TextBox20.Text) + Double.Parse(TextBox29.Text), 2)
        End If

    End Sub
    ''' <summary>
    ''' Draws the pages in order into one document, saves it under the company's Reports folder and
    ''' waits for the viewer. The Finally block deletes the file, clears the document and disposes
    ''' what the pages drew with, whether or not viewing succeeded.
    ''' </summary>
    Private Sub ActPrint_Click(sender As System.Object, e As System.EventArgs) Handles ActPrint.Click
        C1PdfDocument1.Clear()
        Dim strFileName_temp As String
        ' The file sits in the company's Reports folder under the database path, and the same name
        ' is reused on every print.
        Dim strReportPath As String = Utility.g_strDatabasePath & Utility.g_strMyCompanyID & "\Reports"
        strFileName_temp = strReportPath & "\NY_NYS_45_25.pdf"
        Try
            PrintPage_1()
            PrintPage_2()
            PrintPage_3()

            ' Makes sure the folder (everything before the last slash or backslash) exists,
            ' because Save needs the folder to be there.
            IO.Directory.CreateDirectory(strFileName_temp.Substring(0, strFileName_temp.LastIndexOfAny({"\"c, "/"c})))
            C1PdfDocument1.Save(strFileName_temp)

            StartAndWaitProcess(strFileName_temp)

        Catch ex As Exception
            ' Any failure in drawing, saving or opening the file is reported here with the
            ' exception text.
            MsgBox("No program has been associated with this function. " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            If File.Exists(strFileName_temp) Then
                ' Deleted once the viewer step has returned or failed, so no copy of the form
                ' stays on disk.
                My.Computer.FileSystem.DeleteFile(strFileName_temp)
            End If
            C1PdfDocument1.Clear()
            DisposePrintResources(m_PrintResources)
        End Try

    End Sub

    ' The fonts, formats and form images the pages draw with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)

    ''' <summary>
    ''' Draws page 1 onto C1PdfDocument1. Each value is placed at its text box's form position
    ''' multiplied by a scale. For example, a control at X=400 lands at 400*0.725 = 290 on the page.
    ''' </summary>
    Private Sub PrintPage_1()
        Dim fntNormal As New Font("Courier New", 11)  'Normal text Font
        Dim fntNormal_2 As New Font("Courier New", 9)  'Normal text Font
        Dim x As Integer = 0
        Dim y As Integer = 0
        Dim decHScale, decVScale As Decimal
        Dim rect As RectangleF
        Dim sf As StringFormat
        Dim intMultipleCopies As Integer
        Dim blnPrintEmployeeList As Boolean

        decHScale = 0.725D  'Control width unit
        decVScale = 0.714D  'Control height unit

        rect = C1PdfDocument1.PageRectangle
        sf = New StringFormat()

        blnPrintEmployeeList = CheckBox1.Checked

        ' Set here but not read later in this method.
        intMultipleCopies = 2

        ' Any failure while drawing is passed on to ActPrint_Click, which reports it and saves no
        ' partly drawn form.
        Dim _img As Image = Nothing
        Try

            ' A negative picture Y means the panel is scrolled. Resetting the scroll puts the
            ' control Locations back into unscrolled coordinates, which the scaling relies on.
            If C1PictureBox1.Bounds.Location.Y < 0 Then
                Panel1.AutoScrollPosition = New Drawing.Point(0, 0)
            End If

            _img = Nothing
            ' The 2026 tax year uses its own form image, and any other year falls back to the 2025
            ' image.
            Select Case Val(Utility.g_Year)
                Case 2026
                    _img = My.Resources.NY_NYS_45_1_26
                Case Else
                    _img = My.Resources.NY_NYS_45_1_25
            End Select


            ' The form image fills the whole page, and all text is then drawn on top of it.
            C1PdfDocument1.DrawImage(_img, C1PdfDocument1.PageRectangle)

            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' Left-aligned text uses a wide 1000-point box, so long text such as the company name
            ' is not cut off.
            rect = New RectangleF(x, y, 1000, 25)

            rect.Y = y + TextBox1.Location.Y * decVScale
            rect.X = x + TextBox1.Location.X * decHScale
            C1PdfDocument1.DrawString(TextBox1.Text, fntNormal, Brushes.Black, rect, sf)

            rect.Y = y + TextBox2.Location.Y * decVScale
            rect.X = x + TextBox2.Location.X * decHScale
            C1PdfDocument1.DrawString(TextBox2.Text, fntNormal, Brushes.Black, rect, sf)

            rect.Y = y + TextBox3.Location.Y * decVScale
            rect.X = x + TextBox3.Location.X * decHScale
            C1PdfDocument1.DrawString(TextBox3.Text, fntNormal, Brushes.Black, rect, sf)
            rect.Y = y + TextBox4.Location.Y * decVScale
            rect.X = x + TextBox4.Location.X * decHScale
            C1PdfDocument1.DrawString(TextBox4.Text, fntNormal, Brushes.Black, rect, sf)
            ' The quarter headers and the year share one row, so only X changes here.
            rect.X = x + TextBox5.Location.X * decHScale
            C1PdfDocument1.DrawString(TextBox5.Text, fntNormal, Brushes.Black, rect, sf)
            rect.X = x + TextBox6.Location.X * decHScale
            C1PdfDocument1.DrawString(TextBox6.Text, fntNormal, Brushes.Black, rect, sf)
            rect.X = x + TextBox7.Location.X * decHScale
            C1PdfDocument1.DrawString(TextBox7.Text, fntNormal, Brushes.Black, rect, sf)
            rect.X = x + TextBox8.Location.X * decHScale
            C1PdfDocument1.DrawString(TextBox8.Text, fntNormal, Brushes.Black, rect, sf)

            rect.Y = y + TextBox9.Location.Y * decVScale
            rect.X = x + TextBox9.Location.X * decHScale
            C1PdfDocument1.DrawString(TextBox9.Text, fntNormal, Brushes.Black, rect, sf)
            rect.X = x + TextBox10.Location.X * decHScale
            C1PdfDocument1.DrawString(TextBox10.Text, fntNormal, Brushes.Black, rect, sf)
            rect.X = x + TextBox11.Location.X * decHScale
            C1PdfDocument1.DrawString(TextBox11.Text, fntNormal, Brushes.Black, rect, sf)

            If CheckBox1.Checked = True Then
                ' The offsets move the "X" so it sits inside the form's check squares. CheckBox3
                ' and CheckBox4 are shifted less.
                rect.Y = y + CheckBox1.Location.Y * decVScale - 5
                rect.X = x + CheckBox1.Location.X * decHScale - 3
                C1PdfDocument1.DrawString("X", fntNormal, Brushes.Black, rect, sf)
            End If
            If CheckBox2.Checked = True Then
                rect.Y = y + CheckBox2.Location.Y * decVScale - 5
                rect.X = x + CheckBox2.Location.X * decHScale - 3
                C1PdfDocument1.DrawString("X", fntNormal, Brushes.Black, rect, sf)
            End If

            If CheckBox3.Checked = True Then
                rect.Y = y + CheckBox3.Location.Y * decVScale - 5
                rect.X = x + CheckBox3.Location.X * decHScale - 1
                C1PdfDocument1.DrawString("X", fntNormal, Brushes.Black, rect, sf)
            End If

            If CheckBox4.Checked = True Then
                rect.Y = y + CheckBox4.Location.Y * decVScale - 5
                rect.X = x + CheckBox4.Location.X * decHScale
                C1PdfDocument1.DrawString("X", fntNormal, Brushes.Black, rect, sf)
            End If

            rect.Y = y + TextBox32.Location.Y * decVScale
            rect.X = x + TextBox32.Location.X * decHScale
            ' The rate is printed without a percent sign.
            C1PdfDocument1.DrawString(TextBox32.Text.Replace("%", ""), fntNormal, Brushes.Black, rect, sf)

            ' Amounts are right-aligned in a fixed-width box, so their last digits line up. Only
            ' the first box in each group sets X, and the rows below reuse that column.
            rect = New RectangleF(x, y, 120, 25)
            sf.Alignment = StringAlignment.Far
            rect.Y = y + TextBox12.Location.Y * decVScale
            rect.X = x + TextBox12.Location.X * decHScale
            ' Each figure is parsed and reformatted, and spaces are removed, so the printed text
            ' is a compact number.
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox12.Text), 0).ToString.Replace(" ", ""), fntNormal, Brushes.Black, rect, sf)
            rect.Y = y + TextBox13.Location.Y * decVScale
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox13.Text), 0).ToString.Replace(" ", ""), fntNormal, Brushes.Black, rect, sf)
            rect.Y = y + TextBox14.Location.Y * decVScale
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox14.Text), 0).ToString.Replace(" ", ""), fntNormal, Brushes.Black, rect, sf)

            ' The cent amounts use a wider box of 130 points.
            rect = New RectangleF(x, y, 130, 25)
            sf.Alignment = StringAlignment.Far
            rect.Y = y + TextBox15.Location.Y * decVScale
            rect.X = x + TextBox15.Location.X * decHScale
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox15.Text), 2).ToString.Replace(" ", ""), fntNormal, Brushes.Black, rect, sf)
            rect.Y = y + TextBox16.Location.Y * decVScale
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox16.Text), 2).ToString.Replace(" ", ""), fntNormal, Brushes.Black, rect, sf)
            rect.Y = y + TextBox31.Location.Y * decVScale
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox31.Text), 2).ToString.Replace(" ", ""), fntNormal, Brushes.Black, rect, sf)

            rect.Y = y + TextBox17.Location.Y * decVScale
            rect.X = x + TextBox17.Location.X * decHScale
            ' Boxes 38 to 41 share the column set by TextBox17.
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox17.Text), 2).ToString.Replace(" ", ""), fntNormal, Brushes.Black, rect, sf)
            rect.Y = y + TextBox18.Location.Y * decVScale
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox18.Text), 2).ToString.Replace(" ", ""), fntNormal, Brushes.Black, rect, sf)
            ' Box 40 holds a note unless a figure is typed in it; only a figure is printed.
            Dim dblBox40 As Double
            If Double.TryParse(TextBox19.Text, dblBox40) Then
                rect.Y = y + TextBox19.Location.Y * decVScale
                C1PdfDocument1.DrawString(FormatNumber(dblBox40, 2).ToString.Replace(" ", ""), fntNormal, Brushes.Black, rect, sf)
            End If

            ' TextBox20 and TextBox21 are printed only when they have text, which also keeps
            ' Double.Parse away from empty boxes.
            If TextBox20.Text.Length > 0 Then
                rect.Y = y + TextBox20.Location.Y * decVScale
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox20.Text), 2).ToString.Replace(" ", ""), fntNormal, Brushes.Black, rect, sf)
            End If
            If TextBox21.Text.Length > 0 Then
                rect.Y = y + TextBox21.Location.Y * decVScale
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox21.Text), 2).ToString.Replace(" ", ""), fntNormal, Brushes.Black, rect, sf)
            End If

        Finally
            ' The resources are registered even when drawing fails, so ActPrint_Click still
            ' disposes them in its Finally block.
            m_PrintResources.AddRange(New IDisposable() {_img, sf, fntNormal, fntNormal_2})
        End Try
    End Sub

End Class
