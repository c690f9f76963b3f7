''' <summary>
''' Fills a quarterly state unemployment (SUI) wage and contribution form from company, state and
''' payroll data, then prints it as a PDF over a background image. On load, the state SUI rate is
''' written to TextBox16 first, because the quarter figures that follow read that text box to work
''' out the contribution. The quarter comes from g_Year and g_Quarter and the state from g_strState.
''' The text boxes hold all state shared between filling and printing: PrintReport draws each box's
''' text at its on-screen position, scaled into page coordinates, and adds any C1FlexGrid rows as a
''' list below the totals.
''' </summary>
Friend Class UT_33H

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub UT_33H_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        ' Must run before RetrieveInfomation, which parses TextBox16.Text as the rate when
        ' computing TextBox7.
        Call RetrieveStateTaxesInformation()
        Call RetrieveInfomation()
    End Sub

    ''' <summary>
    ''' Fills every form field for the current state and quarter: company details, the state ID,
    ''' monthly employee counts, quarter dates, wage totals and the contribution due.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim strState As String = g_strState
        Dim hstTable As Hashtable

        '-- Company Impormation
        hstTable = New Hashtable
        ' The hashtable is filled by integer key; key 4 is not used here, and keys 5, 6 and 7 are
        ' joined with string-table separators into one line.
        RetrieveCompanyInfomation(hstTable)
        TextBox1.Text = CStr(hstTable(0))
        TextBox10.Text = CStr(hstTable(1))
        TextBox11.Text = CStr(hstTable(2))
        TextBox12.Text = CStr(hstTable(3))
        TextBox13.Text = CStr(hstTable(5) & StringTable.GetString(1394852) & hstTable(6) & StringTable.GetString(1394858) & hstTable(7))
        TextBox27.Text = CStr(hstTable(8))

        '-- State ID
        TextBox24.Text = GetStateID(strState, PR_StateIDType._SUIID)

        Dim strYear As String = CStr(g_Year)
        Dim strQuarter As String = CStr(g_Quarter)

        TextBox33.Text = strQuarter

        ' First day of the quarter's first month, 3*q-2: quarter 2 gives April 1 and quarter 4
        ' gives October 1.
        Dim dtm1stMonth As Date = New Date(Val(strYear), (3 * Val(strQuarter) - 2), 1)
        ' Despite its name, this is the first day of the quarter's third month (quarter 2 gives
        ' June 1), so dtme is the quarter's last day (June 30) and dtms is the last day of the
        ' following month (July 31; for quarter 4, January 31 of the next year).
        Dim dtm2ndMonth As Date = New Date(dtm1stMonth.Year, dtm1stMonth.Month + 2, 1)
        Dim dtme As Date = dtm2ndMonth.AddMonths(1).AddDays(-1)
        Dim dtms As Date = dtm2ndMonth.AddMonths(2).AddDays(-1)

        Dim dtNo1 As Date = dtm1stMonth
        Dim dtNo2 As Date = New Date(dtm1stMonth.Year, dtm1stMonth.Month + 1, 1).AddDays(-1)
        ' Each of the three counts covers one calendar month of the quarter; month + 2 never
        ' exceeds 12 because the first month is at most October.
        TextBox28.Text = GetNumberOfEmployeesSubjecttoSUIForState(dtNo1, dtNo2, strState, 0)

        dtNo1 = New Date(dtm1stMonth.Year, dtm1stMonth.Month + 1, 1)
        dtNo2 = New Date(dtm1stMonth.Year, dtm1stMonth.Month + 2, 1).AddDays(-1)
        TextBox29.Text = GetNumberOfEmployeesSubjecttoSUIForState(dtNo1, dtNo2, strState, 0)

        dtNo1 = New Date(dtm1stMonth.Year, dtm1stMonth.Month + 2, 1)
        dtNo2 = dtme
        TextBox30.Text = GetNumberOfEmployeesSubjecttoSUIForState(dtNo1, dtNo2, strState, 0)

        TextBox26.Text = dtme.ToShortDateString
        TextBox2.Text = dtms.ToShortDateString

        ' This value is shown in TextBox35 and is also passed as the fourth argument when the
        ' taxable wages are computed.
        Dim curTaxRate As Decimal = GetStateSetupInfo(g_Year, strState, SetupStateTaxRate._AnnualUpper)

        '-- TEXT BOX
        TextBox35.Text = FormatNumber(curTaxRate, 2)
        TextBox4.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(dtm1stMonth, dtme, strState), 2)
        TextBox6.Text = FormatNumber(GetStateTaxableWagesForSUI(dtm1stMonth, dtme, strState, curTaxRate, Nothing), 2)

        ' Excess wages are total wages minus taxable wages, computed by parsing the formatted text
        ' back; Decimal.Parse accepts the group separators that FormatNumber adds.
        TextBox5.Text = FormatNumber(Decimal.Parse(TextBox4.Text) - Decimal.Parse(TextBox6.Text), 2)

        ' Contribution = taxable wages × rate; for example, 10,000.00 at "0.0270" gives 270.00,
        ' which is copied to TextBox14 as well.
        TextBox7.Text = FormatNumber(Decimal.Parse(TextBox6.Text) * Double.Parse(TextBox16.Text), 2)
        TextBox8.Text = StringTable.GetString(1394864)
        TextBox9.Text = StringTable.GetString(1394876)
        TextBox14.Text = TextBox7.Text

        ' AddEmployeeSUIInfo is called only when the count for the whole quarter is below 15.
        If GetNumberOfEmployeesSubjecttoSUIForState(dtm1stMonth, dtme, strState, 0) < 15 Then
            AddEmployeeSUIInfo()
        End If

        '-- Prepare : Date
        TextBox21.Text = FormatDateTime(Now, DateFormat.ShortDate)
    End Sub

    ''' <summary>
    ''' The rate is rounded to two decimals and stored as a fraction with four decimals: 2.7 becomes
    ''' 2.70, then "0.0270".
    ''' </summary>
    Private Sub RetrieveStateTaxesInformation()
        '-- Retrive TaxRate
        Dim curTaxRate As Decimal = CType(FormatNumber(GetStateTaxesInfo(g_strState, CStr(g_Year), StateTaxesInfo._StateSUI), 2), Decimal)

        '-- Set text box
        TextBox16.Text = FormatNumber((curTaxRate / 100), 4)
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Call PrintReport()
    End Sub

    ''' <summary>
    ''' Draws the background image, then each text box's text at its location scaled by _X and _Y,
    ''' saves the PDF, opens it, and deletes the file afterwards.
    ''' </summary>
    Private Sub PrintReport()
        C1PictureBox1.Focus()
        Dim fnt1 As New Font(StringTable.GetString(1395694), 11)
        Dim fnt2 As New Font(StringTable.GetString(1395720), 8)
        C1PdfDocument1.Clear()

        ' The PDF is written to the database folder under a name built from the company ID, so
        ' each company gets its own file.
        Dim strFileName1 As String = g_strDatabasePath & g_strMyCompanyID & StringTable.GetString(1395746)
        Dim strFileName2 As String = strFileName1 & StringTable.GetString(1395752)

        Dim L As Integer = 0
        Dim T As Integer = 0
        ' Scale factors that turn form pixel positions into PDF page coordinates; L and T are both
        ' zero, so "T + Y*_Y" and "(Y + T)*_Y" give the same result.
        Dim _X As Single = 0.73
        Dim _Y As Single = 0.71
        Dim RectF As RectangleF = C1PdfDocument1.PageRectangle
        Dim form As New StringFormat
        Dim img As Image = Nothing

        Try
            '-- Reset Location
            Dim pt As Point = C1PictureBox1.Bounds.Location
            ' When the picture box has been scrolled above its panel's top edge, the panel is
            ' scrolled back to the top before any positions are read.
            If pt.Y < 0 Then
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            '-- Print Background Image
            img = My.Resources.UT_33H
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            form.LineAlignment = StringAlignment.Center

            '-- Company Impormation
            form.Alignment = StringAlignment.Near
            ' Left-aligned fields get a 1000-wide box so that long text is not clipped.
            RectF = New System.Drawing.RectangleF(L, T, 1000, 25)

            RectF.Y = T + TextBox24.Location.Y * _Y : RectF.X = L + TextBox24.Location.X * _X
            C1PdfDocument1.DrawString(TextBox24.Text, fnt1, Brushes.Black, RectF, form)

            ' RectF.X is kept from the previous field, so fields with no X assignment share the
            ' last X set, for example the name under the state ID and the address lines under
            ' TextBox10.
            RectF.Y = T + TextBox1.Location.Y * _Y
            C1PdfDocument1.DrawString(TextBox1.Text, fnt1, Brushes.Black, RectF, form)

            '-- Quarter
            RectF.Y = T + TextBox33.Location.Y * _Y : RectF.X = L + TextBox33.Location.X * _X
            C1PdfDocument1.DrawString(TextBox33.Text, fnt1, Brushes.Black, RectF, form)

            '-- Quarter Ending
            RectF.Y = (TextBox26.Location.Y + T) * _Y
            C1PdfDocument1.DrawString(TextBox26.Text, fnt1, Brushes.Black, RectF, form)

            RectF.Y = (TextBox2.Location.Y + T) * _Y
            C1PdfDocument1.DrawString(TextBox2.Text, fnt1, Brushes.Black, RectF, form)

            '-- Employer Address
            RectF.Y = (TextBox10.Location.Y + T) * _Y : RectF.X = L + TextBox10.Location.X * _X
            C1PdfDocument1.DrawString(TextBox10.Text, fnt1, Brushes.Black, RectF, form)

            '-- Address Line 2
            RectF.Y = (TextBox11.Location.Y + T) * _Y
            C1PdfDocument1.DrawString(TextBox11.Text, fnt1, Brushes.Black, RectF, form)

            '-- Address Line 3
            RectF.Y = (TextBox12.Location.Y + T) * _Y
            C1PdfDocument1.DrawString(TextBox12.Text, fnt1, Brushes.Black, RectF, form)

            '-- city ,state and zip
            RectF.Y = (TextBox13.Location.Y + T) * _Y
            C1PdfDocument1.DrawString(TextBox13.Text, fnt1, Brushes.Black, RectF, form)

            '-- Employees
            RectF.Y = (TextBox28.Location.Y + T) * _Y : RectF.X = (TextBox28.Location.X + L) * _X
            C1PdfDocument1.DrawString(TextBox28.Text, fnt1, Brushes.Black, RectF, form)
            RectF.X = (TextBox29.Location.X + L) * _X
            C1PdfDocument1.DrawString(TextBox29.Text, fnt1, Brushes.Black, RectF, form)
            RectF.X = (TextBox30.Location.X + L) * _X
            C1PdfDocument1.DrawString(TextBox30.Text, fnt1, Brushes.Black, RectF, form)

            RectF.Y = (TextBox35.Location.Y + T) * _Y : RectF.X = (TextBox35.Location.X + L) * _X
            C1PdfDocument1.DrawString(TextBox35.Text, fnt1, Brushes.Black, RectF, form)

            '-- Tax Rate
            RectF.Y = (TextBox16.Location.Y + T) * _Y : RectF.X = (TextBox16.Location.X + L) * _X
            C1PdfDocument1.DrawString(TextBox16.Text, fnt1, Brushes.Black, RectF, form)

            '-- Person Prepared
            RectF.Y = (TextBox20.Location.Y + T) * _Y : RectF.X = (TextBox20.Location.X + L) * _X
            C1PdfDocument1.DrawString(TextBox20.Text, fnt2, Brushes.Black, RectF, form)
            RectF.X = (TextBox21.Location.X + L) * _X
            C1PdfDocument1.DrawString(TextBox21.Text, fnt2, Brushes.Black, RectF, form)

            '-- Telephone No.
            RectF.X = (TextBox27.Location.X + L) * _X
            C1PdfDocument1.DrawString(TextBox27.Text, fnt1, Brushes.Black, RectF, form)

            ' Amounts are right-aligned in a 100-wide box, so each one ends at its text box's
            ' scaled X plus 100, and every amount shares TextBox4's X.
            RectF = New System.Drawing.RectangleF(L, T, 100, 25)  '-- Reset Width
            form.Alignment = StringAlignment.Far

            RectF.Y = (TextBox4.Location.Y + T) * _Y : RectF.X = (TextBox4.Location.X + L) * _X
            ' Each amount has a string-table text removed before it is drawn.
            C1PdfDocument1.DrawString(TextBox4.Text.Replace(StringTable.GetString(1395776), ""), fnt1, Brushes.Black, RectF, form)

            RectF.Y = (TextBox5.Location.Y + T) * _Y
            C1PdfDocument1.DrawString(TextBox5.Text.Replace(StringTable.GetString(1395782), ""), fnt1, Brushes.Black, RectF, form)

            RectF.Y = (TextBox6.Location.Y + T) * _Y
            C1PdfDocument1.DrawString(TextBox6.Text.Replace(StringTable.GetString(1395788), ""), fnt1, Brushes.Black, RectF, form)

            RectF.Y = (TextBox7.Location.Y + T) * _Y
            C1PdfDocument1.DrawString(TextBox7.Text.Replace(StringTable.GetString(1395794), ""), fnt1, Brushes.Black, RectF, form)

            RectF.Y = (TextBox8.Location.Y + T) * _Y
            C1PdfDocument1.DrawString(TextBox8.Text.Replace(StringTable.GetString(1395800), ""), fnt1, Brushes.Black, RectF, form)

            RectF.Y = (TextBox9.Location.Y + T) * _Y
            C1PdfDocument1.DrawString(TextBox9.Text.Replace(StringTable.GetString(1395806), ""), fnt1, Brushes.Black, RectF, form)

            RectF.Y = (TextBox14.Location.Y + T) * _Y
            C1PdfDocument1.DrawString(TextBox14.Text.Replace(StringTable.GetString(1395812), ""), fnt1, Brushes.Black, RectF, form)

            ' Row 0 is the grid header, so the list is printed only when there is at least one
            ' data row.
            If C1FlexGrid.Rows.Count > 1 Then
                Dim i As Integer = 0
                Dim LS As Integer = 20
                Dim strSSNo As String = String.Empty

                For iRow As Integer = 1 To C1FlexGrid.Rows.Count - 1

                    RectF = New System.Drawing.RectangleF(L, T, 1000, 25)  '-- Reset Width
                    form.LineAlignment = StringAlignment.Center
                    form.Alignment = StringAlignment.Near

                    ' Each row is placed 20 units below the previous one; the third row (i = 2)
                    ' sits at TextBox40.Y*0.71 + 40.
                    RectF.Y = (TextBox40.Location.Y + T) * _Y + LS * i : RectF.X = (TextBox40.Location.X + L) * _X
                    C1PdfDocument1.DrawString(C1FlexGrid(iRow, 1).ToString, fnt1, Brushes.Black, RectF, form)

                    RectF.X = (TextBox39.Location.X + L) * _X
                    ' When column 3 is empty, columns 2 and 4 are joined with a single separator;
                    ' otherwise all three columns are joined. The result is uppercased.
                    If C1FlexGrid(iRow, 3).ToString.Length = 0 Then
                        strSSNo = C1FlexGrid(iRow, 2).ToString & StringTable.GetString(1395818) & C1FlexGrid(iRow, 4).ToString
                    Else
                        strSSNo = C1FlexGrid(iRow, 2).ToString & StringTable.GetString(1395824) & C1FlexGrid(iRow, 3).ToString & StringTable.GetString(1395830) & C1FlexGrid(iRow, 4).ToString
                    End If
                    C1PdfDocument1.DrawString(strSSNo.ToUpper, fnt1, Brushes.Black, RectF, form)

                    RectF = New System.Drawing.RectangleF(L, T, 100, 25)  '-- Reset Width
                    form.Alignment = StringAlignment.Far
                    RectF.Y = (TextBox38.Location.Y + T) * _Y + LS * i : RectF.X = (TextBox38.Location.X + L) * _X
                    ' Column 5 is formatted to two decimals and right-aligned under TextBox38,
                    ' with a string-table text removed.
                    C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid(iRow, 5), 2).ToString.Replace(StringTable.GetString(1395836), ""), fnt1, Brushes.Black, RectF, form)

                    i += 1
                Next
            End If

            '-- Print
            C1PdfDocument1.Save(strFileName2)
            StartAndWaitProcess(strFileName2)
        Catch ex As Exception
            MsgBox(StringTable.GetString(1395842) & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The saved PDF is deleted here whether printing succeeded or failed, so it exists
            ' only between Save and the return of StartAndWaitProcess.
            If System.IO.File.Exists(strFileName2) Then My.Computer.FileSystem.DeleteFile(strFileName2)
            If img IsNot Nothing Then img.Dispose()
            form.Dispose()
            fnt1.Dispose()
            fnt2.Dispose()
        End Try
    End Sub

End Class
