' Loads company details and calendar-year state payroll totals into a two-tab form, lets the user
' review or edit them, and prints them as a two-page PDF. On load, RetrieveInfomation works out
' the year's date range from g_Year and fills the text boxes for the state in g_strState.
' PrintReport reads only the text boxes and check boxes, not the source data, so whatever the user
' typed is what gets printed. Each page draws a stored image across the whole page and writes the
' values at fixed offsets over it. The PDF goes to a temporary file in the company's database
' folder, is opened through StartAndWaitProcess, and is then deleted.
Imports System.IO
Friend Class AZ_A1_APR_18
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub AZ_A1_APR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        ' All fields are filled once here, so values the user edits afterwards are not
        ' recalculated before printing.
        RetrieveInfomation()
    End Sub
    ''' <summary>
    ''' Reads the globals g_Year and g_strState; every payroll helper below gets the same start
    ''' date, end date and state, so all totals cover the same calendar year.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim str_State As String
        Dim StartDate As DateTime
        Dim EndDate As DateTime
        Dim Val_Year As String
        Dim CompanyData As Hashtable
        Dim _sin, _sout As Decimal
        Dim NumberOfEmployees As Integer

        str_State = g_strState
        CompanyData = New Hashtable
        Val_Year = g_Year
        ' Val reads the leading number from the year text, so "2023" gives 1 Jan 2023 to 31 Dec
        ' 2023. A blank or non-numeric year gives 0, and DateTime then throws because the year
        ' must be between 1 and 9999.
        StartDate = New DateTime(CInt(Val(Val_Year)), 1, 1)
        EndDate = New DateTime(StartDate.Year, 12, 31)

        ' The hashtable is filled with integer keys. Keys 2 and 4 are not read here, and a missing
        ' key returns Nothing, which leaves the text box empty.
        RetrieveCompanyInfomation(CompanyData)

        TextBox1.Text = CompanyData(0)
        TextBox3.Text = CompanyData(1)
        TextBox4.Text = CompanyData(3)
        ' Joins keys 5, 6 and 7 into one line shaped "A B, C".
        TextBox5.Text = CompanyData(5) & " " & CompanyData(6) & ", " & CompanyData(7)
        TextBox6.Text = CompanyData(0)

        ' The page-two header repeats the same company values, so it is filled from the page-one
        ' boxes rather than from the hashtable again.
        TextBox33.Text = TextBox3.Text
        TextBox34.Text = TextBox1.Text

        Dim state_return As Decimal
        state_return = 0
        state_return = GetStateDeductionAmountExept1099ForAllEmployees(StartDate, EndDate, str_State, PR_DeductionDefault._StateWT)
        TextBox7.Text = FormatNumber(state_return, 2)

        NumberOfEmployees = 0
        _sin = 0
        _sout = 0
        ' TextBox14 is set from _sin before the next call, so any later change to _sin does not
        ' reach it.
        _sin = GetStateTotalSubjectWagesSWTPaid(StartDate, EndDate, str_State)
        TextBox14.Text = FormatNumber(_sin, 2)
        TextBox15.Text = GetNumberOfEmployeesSubjecttoSWTForState(StartDate, EndDate, str_State)

        ' TextBox13 and TextBox16 show _sout and NumberOfEmployees after this call. They stay 0
        ' unless the call writes to them through its parameters.
        RetrieveStateW2Information(NumberOfEmployees, _sin, _sout, g_Year, g_strState)
        TextBox13.Text = FormatNumber(_sout, 2)
        TextBox16.Text = NumberOfEmployees.ToString

        ' These three boxes always start at zero. TextBox11 starts as a copy of the deduction
        ' total in TextBox7, until the user edits either box.
        TextBox8.Text = "0.00"
        TextBox9.Text = "0.00"
        TextBox10.Text = "0.00"
        TextBox11.Text = TextBox7.Text
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub

    ''' <summary>
    ''' Positions are page coordinates measured from the origin (m, n), which is (0, 0). Text boxes
    ''' are drawn as they stand, and each ticked check box prints an "x".
    ''' </summary>
    Private Sub PrintReport()
        Dim PdfFile As String
        Dim f11 As New Font("Courier New", 11)
        Dim f9 As New Font("Courier New", 9)
        ' The first tab is selected so the page-one controls are the current ones before their
        ' values are read.
        TabControl1.SelectedIndex = 0
        C1PictureBox1.Focus() '>>force to update the current data
        C1PdfDocument1.Clear()
        Dim image As Image
        Dim fileName = g_strDatabasePath & g_strMyCompanyID & "\"
        PdfFile = fileName & "Evnevio_temp.pdf"
        Dim m As Integer = 0
        Dim n As Integer = 0
        Dim rc As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat
        Try
            image = My.Resources._18_AZ_A1_APR_1
            C1PdfDocument1.DrawImage(image, C1PdfDocument1.PageRectangle)
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' A wide 25-high box with vertical centring places each string's middle at rc.Y +
            ' 12.5, left-aligned at rc.X. Rows that share a Y only change X between calls.
            rc = New RectangleF(m, n, 1000, 25)

            rc.Y = n + 120
            rc.X = m + 400
            C1PdfDocument1.DrawString(TextBox1.Text, f11, Brushes.Black, rc, sf)

            rc.X = m + 40
            C1PdfDocument1.DrawString(TextBox3.Text, f11, Brushes.Black, rc, sf)

            rc.Y = n + 145
            C1PdfDocument1.DrawString(TextBox4.Text, f11, Brushes.Black, rc, sf)
            rc.Y = n + 169
            C1PdfDocument1.DrawString(TextBox5.Text, f11, Brushes.Black, rc, sf)
            rc.Y = n + 195
            C1PdfDocument1.DrawString(TextBox6.Text, f11, Brushes.Black, rc, sf)

            rc.Y = n + 219
            If CheckBox1.Checked = True Then
                rc.X = m + 48
                C1PdfDocument1.DrawString("x", f11, Brushes.Black, rc, sf)
            End If
            If CheckBox2.Checked = True Then
                rc.X = m + 138
                C1PdfDocument1.DrawString("x", f11, Brushes.Black, rc, sf)
            End If
            If CheckBox3.Checked = True Then
                rc.X = m + 226
                C1PdfDocument1.DrawString("x", f11, Brushes.Black, rc, sf)
            End If

            rc.X = m + 285
            rc.Y = n + 250
            C1PdfDocument1.DrawString(TextBox2.Text, f11, Brushes.Black, rc, sf)
            rc.X = m + 479
            rc.Y = n + 507
            C1PdfDocument1.DrawString(TextBox15.Text, f11, Brushes.Black, rc, sf)
            rc.Y = n + 520
            C1PdfDocument1.DrawString(TextBox16.Text, f11, Brushes.Black, rc, sf)

            rc.X = m + 376
            rc.Y = n + 607
            C1PdfDocument1.DrawString(TextBox17.Text, f11, Brushes.Black, rc, sf)
            rc.X = m + 454
            C1PdfDocument1.DrawString(TextBox18.Text, f11, Brushes.Black, rc, sf)
            rc.X = m + 376
            rc.Y = n + 640
            C1PdfDocument1.DrawString(TextBox19.Text, f11, Brushes.Black, rc, sf)
            rc.X = m + 454
            C1PdfDocument1.DrawString(TextBox20.Text, f11, Brushes.Black, rc, sf)
            rc.X = m + 100
            rc.Y = n + 662
            C1PdfDocument1.DrawString(TextBox21.Text, f11, Brushes.Black, rc, sf)
            rc.X = m + 454
            C1PdfDocument1.DrawString(TextBox22.Text, f11, Brushes.Black, rc, sf)


            rc.X = m + 100
            rc.Y = n + 686
            C1PdfDocument1.DrawString(TextBox23.Text, f11, Brushes.Black, rc, sf)
            rc.X = m + 454
            C1PdfDocument1.DrawString(TextBox35.Text, f11, Brushes.Black, rc, sf)
            rc.X = m + 100
            rc.Y = n + 708
            C1PdfDocument1.DrawString(TextBox24.Text, f11, Brushes.Black, rc, sf)
            rc.X = m + 375
            C1PdfDocument1.DrawString(TextBox25.Text, f11, Brushes.Black, rc, sf)
            rc.X = m + 454
            C1PdfDocument1.DrawString(TextBox26.Text, f11, Brushes.Black, rc, sf)
            ' CheckBox4 and CheckBox5 share this X, and Y is set only inside each branch, so an
            ' unticked box leaves nothing drawn.
            rc.X = m + 49
            If CheckBox4.Checked = True Then
                rc.Y = n + 261
                C1PdfDocument1.DrawString("x", f11, Brushes.Black, rc, sf)
            End If

            If CheckBox5.Checked = True Then
                rc.Y = n + 285
                C1PdfDocument1.DrawString("x", f11, Brushes.Black, rc, sf)
            End If

            ' The amount column uses an 80-wide box with right alignment, so the figures line up
            ' on a right edge. For example, X 479 puts the edge at 559.
            rc = New RectangleF(m, n, 80, 25)
            sf.Alignment = StringAlignment.Far

            rc.X = m + 479
            rc.Y = n + 338
            ' An amount is reformatted to two decimals with its commas removed, so "1234.5" prints
            ' as "1234.50". An empty box is skipped. Any text Double.Parse rejects throws, which
            ' stops drawing and skips the save.
            If TextBox7.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox7.Text), 2).ToString.Replace(",", ""), f11, Brushes.Black, rc, sf)
            rc.Y = n + 369
            If TextBox8.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox8.Text), 2).ToString.Replace(",", ""), f11, Brushes.Black, rc, sf)
            rc.Y = n + 383
            If TextBox9.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox9.Text), 2).ToString.Replace(",", ""), f11, Brushes.Black, rc, sf)
            rc.Y = n + 396
            If TextBox10.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox10.Text), 2).ToString.Replace(",", ""), f11, Brushes.Black, rc, sf)
            rc.Y = n + 417
            If TextBox11.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox11.Text), 2).ToString.Replace(",", ""), f11, Brushes.Black, rc, sf)
            rc.Y = n + 439
            If TextBox12.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox12.Text), 2).ToString.Replace(",", ""), f11, Brushes.Black, rc, sf)
            rc.Y = n + 485
            If TextBox13.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox13.Text), 2).ToString.Replace(",", ""), f11, Brushes.Black, rc, sf)
            rc.Y = n + 496
            If TextBox14.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox14.Text), 2).ToString.Replace(",", ""), f11, Brushes.Black, rc, sf)

            ' Switches to the second tab before its controls are read, matching the first-tab
            ' switch above.
            TabControl1.SelectedIndex = 1

            C1PdfDocument1.NewPage()
            image = My.Resources._18_AZ_A1_APR_2
            C1PdfDocument1.DrawImage(image, C1PdfDocument1.PageRectangle)
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' Page two resets to the wide, left-aligned box, because the page-one amount section
            ' left sf right-aligned and rc 80 wide.
            rc = New RectangleF(m, n, 1000, 25)
            rc.X = m + 40
            rc.Y = n + 40
            C1PdfDocument1.DrawString(TextBox33.Text, f11, Brushes.Black, rc, sf)

            rc.X = m + 416
            C1PdfDocument1.DrawString(TextBox34.Text, f11, Brushes.Black, rc, sf)

            rc.X = m + 47
            rc.Y = n + 105
            C1PdfDocument1.DrawString(TextBox27.Text, f11, Brushes.Black, rc, sf)
            rc.Y = n + 121
            C1PdfDocument1.DrawString(TextBox28.Text, f11, Brushes.Black, rc, sf)
            rc.Y = n + 137
            C1PdfDocument1.DrawString(TextBox29.Text, f11, Brushes.Black, rc, sf)
            rc.Y = n + 152
            C1PdfDocument1.DrawString(TextBox30.Text, f11, Brushes.Black, rc, sf)
            rc.Y = n + 168
            C1PdfDocument1.DrawString(TextBox31.Text, f11, Brushes.Black, rc, sf)
            rc.Y = n + 183
            C1PdfDocument1.DrawString(TextBox32.Text, f11, Brushes.Black, rc, sf)

            rc.X = m + 60
            If CheckBox7.Checked = True Then
                rc.Y = n + 235
                C1PdfDocument1.DrawString("x", f11, Brushes.Black, rc, sf)
            End If
            If CheckBox8.Checked = True Then
                rc.Y = n + 247
                C1PdfDocument1.DrawString("x", f11, Brushes.Black, rc, sf)
            End If
            If CheckBox9.Checked = True Then
                rc.Y = n + 259
                C1PdfDocument1.DrawString("x", f11, Brushes.Black, rc, sf)
            End If
            If CheckBox10.Checked = True Then
                rc.Y = n + 271
                C1PdfDocument1.DrawString("x", f11, Brushes.Black, rc, sf)
            End If
            If CheckBox11.Checked = True Then
                rc.Y = n + 283
                C1PdfDocument1.DrawString("x", f11, Brushes.Black, rc, sf)
            End If
            If CheckBox12.Checked = True Then
                rc.Y = n + 295
                C1PdfDocument1.DrawString("x", f11, Brushes.Black, rc, sf)
            End If
            ' TextBox36 is drawn on the same row as the last check box (Y 294 against 295), to its
            ' right.
            rc.X = m + 169
            rc.Y = n + 294
            C1PdfDocument1.DrawString(TextBox36.Text, f11, Brushes.Black, rc, sf)

            C1PdfDocument1.Save(PdfFile)

            ' The Finally block deletes the PDF as soon as this call returns.
            StartAndWaitProcess(PdfFile)

        Catch Ex As Exception
            ' Any failure while drawing, saving or opening ends here, and the user sees the
            ' exception message.
            MsgBox("Have error when print report:" & Ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The delete runs after both success and failure. The File.Exists check covers the
            ' case where the save was never reached.
            If File.Exists(PdfFile) Then
                My.Computer.FileSystem.DeleteFile(PdfFile)
            End If
            ' Only the two fonts are disposed here. The resource images are left to the runtime.
            f11.Dispose()
            f9.Dispose()
        End Try
    End Sub
End Class
