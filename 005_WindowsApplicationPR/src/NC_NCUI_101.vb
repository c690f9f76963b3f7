' Fills a quarterly state SUI contribution form on screen and prints it as a PDF drawn over
' background images from the resources. On load the state rate is read first, because
' RetrieveInfomation multiplies taxable wages by the rate already placed in TextBox24; the other
' fields come from the global year, quarter, state and company settings and from payroll lookup
' functions. PrintReport reads the text boxes, check box and two grids back and scales each
' control's on-screen position into page coordinates, so the form layout doubles as the print
' layout. The PDF is saved under the company folder, passed to StartAndWaitProcess and deleted
' afterwards.
Option Explicit On

Imports System.IO
Imports System.Data.SqlClient
Imports C1.C1Pdf



Class NC_NCUI_101

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The call order matters: TextBox24 must already hold the rate when RetrieveInfomation
    ''' computes TextBox16 from it; swapped, the calculation would parse the box's initial text
    ''' instead.
    ''' </summary>
    Private Sub NC_NCUI_101_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveStateTaxesInformation()
        RetrieveInfomation()
    End Sub

    ''' <summary>
    ''' Derives the quarter's date range from g_Year and g_Quarter, then fills the header, the
    ''' monthly employee counts and the wage and contribution amounts, with later boxes computed
    ''' from the text of earlier ones.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim strState As String = g_strState
        Dim htComInfo As New Hashtable
        Dim Quarter As String, Ke As String
        Dim dBeginningQuarter As Date
        Dim dEndedQuarter As Date

        Dim dBeginningMonth3rd As Date
        Dim dEndedMonth3rd As Date

        Ke = g_Year
        Quarter = g_Quarter
        ' Period label is the quarter, a slash and the year's last two digits, e.g. quarter 2 of
        ' 2023 gives "2/23".
        TextBox25.Text = Quarter & "/" & Mid(Ke, 3, 2)
        ' The quarter's first month is 3 * Q - 2, so Q2 starts on April 1 and Q4 on October 1.
        dBeginningQuarter = New Date(Val(Ke), (3 * Val(Quarter)) - 2, 1)
        ' The first day of the quarter's third month, plus one month, minus one day, gives the
        ' quarter's last day, e.g. June 1 to July 1 to June 30 for Q2.
        dEndedQuarter = New Date(dBeginningQuarter.Year, dBeginningQuarter.Month + 2, 1).AddMonths(1).AddDays(-1)

        dBeginningMonth3rd = New Date(Val(Ke), (3 * Val(Quarter)) - 2, 1).AddMonths(3)
        ' The same base plus two months minus one day lands on the last day of the month after the
        ' quarter: July 31 for Q2, and January 31 of the next year for Q4.
        dEndedMonth3rd = New Date(dBeginningQuarter.Year, dBeginningQuarter.Month + 2, 1).AddMonths(2).AddDays(-1)


        TextBox1.Text = dEndedQuarter.ToShortDateString
        TextBox2.Text = dEndedMonth3rd.ToShortDateString

        TextBox3.Text = GetStateID(strState, PR_StateIDType._SUIID)

        ' The table is read by integer keys 0 to 7 below, so RetrieveCompanyInfomation must fill
        ' all of them.
        RetrieveCompanyInfomation(htComInfo)

        TextBox4.Text = htComInfo(0)
        TextBox5.Text = htComInfo(1)
        TextBox6.Text = htComInfo(2)
        TextBox7.Text = htComInfo(3)
        ' When key 4 is empty, the combined line built from keys 5, 6 and 7 moves up into TextBox8
        ' and TextBox9 keeps its earlier text.
        If htComInfo(4).ToString.Length > 0 Then
            TextBox8.Text = htComInfo(4)
            TextBox9.Text = htComInfo(5) & ", " & htComInfo(6) & " " & htComInfo(7)
        Else
            TextBox8.Text = htComInfo(5) & ", " & htComInfo(6) & " " & htComInfo(7)

        End If


        Dim Quaters As Date
        Dim Quater2 As Date

        Quaters = dBeginningQuarter
        ' Month one runs from the quarter start to the day before the second month begins, e.g.
        ' April 1 to April 30; the next two calls cover May and June the same way.
        Quater2 = New Date(dBeginningQuarter.Year, dBeginningQuarter.Month + 1, 1).AddDays(-1)
        TextBox10.Text = GetNumberOfEmployeesSubjecttoSUIForState(Quaters, Quater2, strState, 0)

        Quater2 = New Date(dBeginningQuarter.Year, dBeginningQuarter.Month + 2, 1).AddDays(-1)
        Quaters = New Date(dBeginningQuarter.Year, dBeginningQuarter.Month + 1, 1)
        TextBox11.Text = GetNumberOfEmployeesSubjecttoSUIForState(Quaters, Quater2, strState, 0)

        Quaters = New Date(dBeginningQuarter.Year, dBeginningQuarter.Month + 2, 1)
        Quater2 = dEndedQuarter
        TextBox12.Text = GetNumberOfEmployeesSubjecttoSUIForState(Quaters, Quater2, strState, 0)

        ' State setup field 2 for the year is passed to the taxable wage lookup as dCapSUI.
        Dim dCapSUI As Single = Convert.ToSingle(GetStateSetupInfo(g_Year, strState, 2))
        TextBox13.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(dBeginningQuarter, dEndedQuarter, strState), 2)
        TextBox15.Text = FormatNumber(GetStateTaxableWagesForSUI(dBeginningQuarter, dEndedQuarter, strState, dCapSUI, Nothing), 2)

        ' Excess wages are total minus taxable, computed from the formatted text, e.g. 50,000.00 -
        ' 30,000.00 = 20,000.00; Double.Parse accepts the group separators FormatNumber adds.
        TextBox14.Text = FormatNumber(Double.Parse(TextBox13.Text) - Double.Parse(TextBox15.Text), 2)
        ' TextBox24 holds a percent, so 30,000.00 taxable at 1.000 gives 30,000 * 1 / 100 = 300.00
        ' due.
        TextBox16.Text = FormatNumber((Double.Parse(TextBox15.Text) * Double.Parse(TextBox24.Text)) / 100, 2)
        TextBox17.Text = ""
        TextBox18.Text = ""
        TextBox19.Text = ""
        ' The amount due is also copied into TextBox20 while TextBox17 to TextBox19 are cleared.
        TextBox20.Text = TextBox16.Text
        Call AddEmployeeSUIInfo()
        ' These copies repeat the company, ID and period on the continuation page that PrintReport
        ' draws for the second grid.
        TextBox27.Text = TextBox5.Text
        TextBox29.Text = TextBox3.Text
        TextBox30.Text = TextBox25.Text
        TextBox23.Text = FormatDateTime(Now, DateFormat.ShortDate)
    End Sub

    Private Sub RetrieveStateTaxesInformation()
        Dim SUI_Current1 As Single
        ' The rate is rounded to three decimals, stored as Single and formatted again for display.
        SUI_Current1 = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 1), 3)

        TextBox24.Text = FormatNumber(SUI_Current1, 3)
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub

    ''' <summary>
    ''' Builds the PDF from the current control values: page one over the ncui101 image, then, if
    ''' the second grid has rows, continuation pages over ncui101b holding 25 rows each.
    ''' </summary>
    Private Sub PrintReport()

        Dim tfont As Font = New Font("Times New Roman", 11)
        Dim tfont1 As Font = New Font("Times New Roman", 9)

        ' Selects the first tab before drawing, and later the second tab before the continuation
        ' pages.
        TabControl1.SelectedIndex = 0
        C1PdfDocument1.Clear()

        ' The report goes under the company's folder in the database path; the TaxReports
        ' subfolder is created on first use.
        Dim sPath As String = g_strDatabasePath & g_strMyCompanyID & "\"
        Dim fName As String = sPath & "TaxReports\BC101-Ct103B.pdf"
        If Not IO.Directory.Exists(sPath & "TaxReports") Then IO.Directory.CreateDirectory(sPath & "TaxReports")
        Dim x As Integer = 0, y As Integer = 0
        ' Form pixel positions are scaled into page units, e.g. a box at X = 400 prints at 400 *
        ' 0.725 = 290.
        Dim xRate As Single = 0.725, yRate As Single = 0.715
        Dim rec As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As StringFormat = New StringFormat()
        Dim tmpImage As Image = Nothing, tmpImage2 As Image = Nothing

        Try

            'draw the image on the first page
            tmpImage = My.Resources.ncui101
            ' The background fills the whole page, so each value only lands on its printed field
            ' while the control sits at the matching form position.
            C1PdfDocument1.DrawImage(tmpImage, C1PdfDocument1.PageRectangle)
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' Text fields use a wide 1000 by 25 box, left aligned and vertically centred on the
            ' control's scaled Y.
            rec = New RectangleF(x, y, 1000.0, 25.0)


            rec.Y = y + TextBox1.Location.Y * yRate
            rec.X = x + TextBox1.Location.X * xRate
            C1PdfDocument1.DrawString(Me.TextBox1.Text, tfont, Brushes.Black, rec, sf)
            rec.X = x + TextBox2.Location.X * xRate
            C1PdfDocument1.DrawString(Me.TextBox2.Text, tfont, Brushes.Black, rec, sf)
            rec.X = x + TextBox3.Location.X * xRate
            C1PdfDocument1.DrawString(Me.TextBox3.Text, tfont, Brushes.Black, rec, sf)


            rec.Y = y + TextBox5.Location.Y * yRate
            rec.X = x + TextBox5.Location.X * xRate
            C1PdfDocument1.DrawString(Me.TextBox5.Text, tfont, Brushes.Black, rec, sf)
            rec.Y = y + TextBox6.Location.Y * yRate
            C1PdfDocument1.DrawString(Me.TextBox6.Text, tfont, Brushes.Black, rec, sf)
            rec.Y = y + TextBox7.Location.Y * yRate
            C1PdfDocument1.DrawString(Me.TextBox7.Text, tfont, Brushes.Black, rec, sf)
            rec.Y = y + TextBox8.Location.Y * yRate
            C1PdfDocument1.DrawString(Me.TextBox8.Text, tfont, Brushes.Black, rec, sf)
            rec.Y = y + TextBox9.Location.Y * yRate
            C1PdfDocument1.DrawString(Me.TextBox9.Text, tfont, Brushes.Black, rec, sf)
            rec.Y = y + TextBox10.Location.Y * yRate
            rec.X = x + TextBox10.Location.X * xRate
            C1PdfDocument1.DrawString(Me.TextBox10.Text, tfont, Brushes.Black, rec, sf)
            rec.X = x + TextBox11.Location.X * xRate
            C1PdfDocument1.DrawString(Me.TextBox11.Text, tfont, Brushes.Black, rec, sf)
            rec.X = x + TextBox12.Location.X * xRate
            C1PdfDocument1.DrawString(Me.TextBox12.Text, tfont, Brushes.Black, rec, sf)

            rec.Y = y + TextBox4.Location.Y * yRate
            rec.X = x + TextBox4.Location.X * xRate
            C1PdfDocument1.DrawString(Me.TextBox4.Text, tfont, Brushes.Black, rec, sf)
            rec.Y = y + TextBox21.Location.Y * yRate

            rec.X = x + TextBox21.Location.X * xRate
            C1PdfDocument1.DrawString(Me.TextBox21.Text, tfont, Brushes.Black, rec, sf)
            rec.X = x + TextBox22.Location.X * xRate
            C1PdfDocument1.DrawString(Me.TextBox22.Text, tfont, Brushes.Black, rec, sf)
            rec.X = x + TextBox23.Location.X * xRate
            C1PdfDocument1.DrawString(Me.TextBox23.Text, tfont, Brushes.Black, rec, sf)

            rec.Y = y + TextBox24.Location.Y * yRate
            rec.X = x + TextBox24.Location.X * xRate
            C1PdfDocument1.DrawString(Me.TextBox24.Text, tfont, Brushes.Black, rec, sf)
            rec.X = x + TextBox25.Location.X * xRate
            C1PdfDocument1.DrawString(Me.TextBox25.Text, tfont, Brushes.Black, rec, sf)

            ' A checked box prints an "X" at the check box's scaled position; unchecked prints
            ' nothing.
            If (Me.CheckBox1.Checked) Then
                rec.Y = y + CheckBox1.Location.Y * yRate
                rec.X = x + CheckBox1.Location.X * xRate
                C1PdfDocument1.DrawString("X", tfont, Brushes.Black, rec, sf)
            End If

            ' Amounts use a narrow 80-wide box aligned Far, so figures right-justify against the
            ' field's scaled X.
            rec = New RectangleF(x, y, 80.0, 25.0)
            sf.Alignment = StringAlignment.Far
            rec.X = x + TextBox13.Location.X * xRate
            rec.Y = y + TextBox13.Location.Y * yRate
            ' Each amount is reparsed and reformatted to two decimals, with any "$" removed.
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox13.Text), 2).ToString.Replace("$", ""), tfont, Brushes.Black, rec, sf)

            rec.Y = y + TextBox14.Location.Y * yRate
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox14.Text), 2).ToString.Replace("$", ""), tfont, Brushes.Black, rec, sf)
            rec.Y = y + TextBox15.Location.Y * yRate
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox15.Text), 2).ToString.Replace("$", ""), tfont, Brushes.Black, rec, sf)
            rec.Y = y + TextBox16.Location.Y * yRate
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox16.Text), 2).ToString.Replace("$", ""), tfont, Brushes.Black, rec, sf)
            rec.Y = y + TextBox17.Location.Y * yRate
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox17.Text), 2).ToString.Replace("$", ""), tfont, Brushes.Black, rec, sf)
            rec.Y = y + TextBox18.Location.Y * yRate
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox18.Text), 2).ToString.Replace("$", ""), tfont, Brushes.Black, rec, sf)
            rec.Y = y + TextBox19.Location.Y * yRate
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox19.Text), 2).ToString.Replace("$", ""), tfont, Brushes.Black, rec, sf)
            rec.Y = y + TextBox20.Location.Y * yRate
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox20.Text), 2).ToString.Replace("$", ""), tfont, Brushes.Black, rec, sf)
            rec.Y = y + TextBox26.Location.Y * yRate
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox26.Text), 2).ToString.Replace("$", ""), tfont, Brushes.Black, rec, sf)

            ' Rows of the first grid print under TextBox32 to TextBox36 on page one, with no page
            ' break however many rows there are.
            If Me.C1FlexGrid.Rows.Count > 0 Then

                Dim ii As Integer = 0
                Dim jj As Integer = 1
                Dim deltay As Integer = 26

                For i As Integer = 0 To Me.C1FlexGrid.Rows.Count - 1
                    rec = New RectangleF(x, y, 1000.0, 25.0)

                    ' Alignment is reset on each row because the amount column before it leaves
                    ' the shared StringFormat at Far.
                    sf.LineAlignment = StringAlignment.Center
                    sf.Alignment = StringAlignment.Near

                    ' Each row sits 26 units below the previous, e.g. the fourth row (ii = 3) is
                    ' 78 units under TextBox32's scaled Y.
                    rec.Y = y + TextBox32.Location.Y * yRate + deltay * ii
                    rec.X = x + TextBox32.Location.X * xRate
                    C1PdfDocument1.DrawString(Me.C1FlexGrid.Item(i, 1).ToString(), tfont, Brushes.Black, rec, sf)
                    rec.X = x + TextBox33.Location.X * xRate
                    C1PdfDocument1.DrawString(Me.C1FlexGrid.Item(i, 2).ToString(), tfont, Brushes.Black, rec, sf)
                    rec.X = x + TextBox34.Location.X * xRate
                    C1PdfDocument1.DrawString(Me.C1FlexGrid.Item(i, 3).ToString(), tfont, Brushes.Black, rec, sf)
                    rec.X = x + TextBox35.Location.X * xRate

                    C1PdfDocument1.DrawString(Me.C1FlexGrid.Item(i, 4).ToString(), tfont, Brushes.Black, rec, sf)

                    rec = New RectangleF(x, y, 80.0, 25.0)
                    sf.Alignment = StringAlignment.Far

                    rec.Y = y + TextBox36.Location.Y * yRate + deltay * ii

                    rec.X = x + TextBox36.Location.X * xRate

                    ' Column 6 prints as a right-aligned amount; columns 1 to 4 print as plain
                    ' text.
                    C1PdfDocument1.DrawString(FormatNumber(Me.C1FlexGrid.Item(i, 6), 2).ToString.Replace("$", ""), tfont, Brushes.Black, rec, sf)
                    ii = ii + 1


                Next


            End If


            ' The continuation pages start at page number 2 and use their own scale, as ncui101b's
            ' layout differs from page one.
            If Me.C1FlexGrid1.Rows.Count > 0 Then
                xRate = 0.725
                yRate = 0.69
                Dim Page As Integer
                Page = 2
                TabControl1.SelectedIndex = 1
                C1PdfDocument1.NewPage()
                tmpImage2 = My.Resources.ncui101b
                C1PdfDocument1.DrawImage(tmpImage2, C1PdfDocument1.PageRectangle)
                sf.LineAlignment = StringAlignment.Center
                sf.Alignment = StringAlignment.Near

                rec = New RectangleF(x, y, 1000.0, 25.0)

                rec.Y = y + TextBox27.Location.Y * yRate
                rec.X = x + TextBox27.Location.X * xRate
                C1PdfDocument1.DrawString(Me.TextBox27.Text, tfont, Brushes.Black, rec, sf)
                rec.Y = y + TextBox28.Location.Y * yRate
                rec.X = x + TextBox28.Location.X * xRate
                C1PdfDocument1.DrawString(Page.ToString, tfont, Brushes.Black, rec, sf)
                rec.X = x + TextBox29.Location.X * xRate
                C1PdfDocument1.DrawString(Me.TextBox29.Text, tfont, Brushes.Black, rec, sf)
                rec.Y = y + TextBox30.Location.Y * yRate
                rec.X = x + TextBox30.Location.X * xRate
                C1PdfDocument1.DrawString(Me.TextBox30.Text, tfont, Brushes.Black, rec, sf)

                Dim j As Integer = 0

                Dim k As Integer = 1
                Dim deltay As Integer = 26
                Dim ii As Integer
                For ii = 0 To Me.C1FlexGrid1.Rows.Count - 1
                    ' j counts rows on the current page; at 25 the page's total line is drawn, a
                    ' new page starts and the header is redrawn. With 60 rows, pages 2, 3 and 4
                    ' hold 25, 25 and 10 rows.
                    If j = 25 Then

                        rec = New RectangleF(x, y, 80.0, 25.0)
                        sf.Alignment = StringAlignment.Far

                        rec.Y = y + TextBox31.Location.Y * yRate + deltay * j

                        rec.X = x + TextBox31.Location.X * xRate

                        ' The total slot sits one row below the last row, at offset 26 * 25 = 650;
                        ' every page shows the same TextBox31 figure.
                        C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox31.Text), 2).ToString.Replace("$", ""), tfont, Brushes.Black, rec, sf)
                        C1PdfDocument1.NewPage()

                        ' The page number advances before the header redraw so the new page prints
                        ' its own number.
                        Page = Page + 1
                        C1PdfDocument1.DrawImage(tmpImage2, C1PdfDocument1.PageRectangle)

                        rec = New RectangleF(x, y, 1000.0, 25.0)
                        sf.LineAlignment = StringAlignment.Center
                        sf.Alignment = StringAlignment.Near

                        rec.Y = y + TextBox27.Location.Y * yRate
                        rec.X = x + TextBox27.Location.X * xRate
                        C1PdfDocument1.DrawString(Me.TextBox27.Text, tfont, Brushes.Black, rec, sf)
                        rec.Y = y + TextBox28.Location.Y * yRate
                        rec.X = x + TextBox28.Location.X * xRate
                        C1PdfDocument1.DrawString(Page.ToString, tfont, Brushes.Black, rec, sf)
                        rec.X = x + TextBox29.Location.X * xRate
                        C1PdfDocument1.DrawString(Me.TextBox29.Text, tfont, Brushes.Black, rec, sf)
                        rec.Y = y + TextBox30.Location.Y * yRate
                        rec.X = x + TextBox30.Location.X * xRate
                        C1PdfDocument1.DrawString(Me.TextBox30.Text, tfont, Brushes.Black, rec, sf)
                        ' Resetting j places the next row at the top row slot of the new page.
                        j = 0
                    End If

                    rec = New RectangleF(x, y, 1000.0, 25.0)

                    sf.LineAlignment = StringAlignment.Center
                    sf.Alignment = StringAlignment.Near

                    rec.Y = y + TextBox41.Location.Y * yRate + deltay * j
                    rec.X = x + TextBox41.Location.X * xRate
                    C1PdfDocument1.DrawString(Me.C1FlexGrid1.Item(ii, 1).ToString(), tfont, Brushes.Black, rec, sf)

                    rec.X = x + TextBox40.Location.X * xRate
                    ' Columns 2 to 4 print in upper case; column 1 prints unchanged.
                    C1PdfDocument1.DrawString(Me.C1FlexGrid1.Item(ii, 2).ToString.ToUpper, tfont, Brushes.Black, rec, sf)

                    rec.X = x + TextBox39.Location.X * xRate
                    C1PdfDocument1.DrawString(Me.C1FlexGrid1.Item(ii, 3).ToString.ToUpper, tfont, Brushes.Black, rec, sf)

                    rec.X = x + TextBox38.Location.X * xRate

                    C1PdfDocument1.DrawString(Me.C1FlexGrid1.Item(ii, 4).ToString.ToUpper, tfont, Brushes.Black, rec, sf)

                    rec = New RectangleF(x, y, 80.0, 25.0)
                    sf.Alignment = StringAlignment.Far

                    rec.Y = y + TextBox37.Location.Y * yRate + deltay * j

                    rec.X = x + TextBox37.Location.X * xRate

                    C1PdfDocument1.DrawString(FormatNumber(Me.C1FlexGrid1.Item(ii, 6), 2).ToString.Replace("$", ""), tfont, Brushes.Black, rec, sf)
                    j = j + 1
                Next
                ' After the loop j is the row count on the last page, so the total lands just
                ' below its last row; with exactly 25 rows no extra page is started and the total
                ' lands at offset 650.
                rec = New RectangleF(x, y, 80.0, 25.0)
                sf.Alignment = StringAlignment.Far

                rec.Y = y + TextBox31.Location.Y * yRate + deltay * j

                rec.X = x + TextBox31.Location.X * xRate

                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox31.Text), 2).ToString.Replace("$", ""), tfont, Brushes.Black, rec, sf)
            End If

            ' The file is saved before StartAndWaitProcess and deleted in Finally, so it exists
            ' only until that call returns.
            C1PdfDocument1.Save(fName)
            StartAndWaitProcess(fName)

        Catch ex As Exception
            ' Any error while drawing or saving is shown with the form's name as prefix and stops
            ' the print.
            MsgBox("NC_NCUI_101:" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The resource images, fonts and saved file are released or deleted whether printing
            ' succeeded or failed.
            If tmpImage IsNot Nothing Then tmpImage.Dispose()
            If tmpImage2 IsNot Nothing Then tmpImage2.Dispose()
            tfont.Dispose()
            tfont1.Dispose()
            If IO.File.Exists(fName) Then
                My.Computer.FileSystem.DeleteFile(fName)
            End If
        End Try

    End Sub
End Class
