''' <summary>
''' Fills in an Arizona UC-018 quarterly form for the state in g_strState and the quarter in
''' Utility.g_Year and Utility.g_Quarter, then prints it as a PDF. On load, the employer rate goes
''' into TextBox16 and TextBox17 first. RetrieveInfomation then derives the quarter's dates, monthly
''' headcounts and wage totals into the text boxes and calls AddEmployeeSUIInfo. PrintReport reads
''' those text boxes and the two grids back and draws them over form images. Page one uses fixed
''' coordinates, and the wage-list pages are placed from the on-screen positions of TextBox34 to
''' TextBox41. The PDF is saved under the company's WorkingNotes folder, opened, and deleted
''' afterwards.
''' </summary>
Friend Class AZ_UC018

#Region "Button"

    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

#End Region

    ''' <summary>
    ''' The order of these calls matters: RetrieveInfomation parses TextBox17 for the tax
    ''' computation, so the rate has to be filled in first or Double.Parse fails on an empty box.
    ''' </summary>
    Private Sub AZ_UC018_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveStateTaxesInformation()
        RetrieveInfomation()
    End Sub

    ''' <summary>
    ''' Every amount and count here is written into a text box as formatted text. Later lines and
    ''' PrintReport parse those boxes back, so the boxes act as the shared state between the steps.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim StateState As String = g_strState
        Dim collection As New Hashtable()
        Dim strYear As String = Utility.g_Year
        Dim strQuarter As String = Utility.g_Quarter

        ' The quarter's first month is 3*Q-2, so quarter 1 starts January 1 and quarter 4 starts
        ' October 1. Val returns 0 for non-numeric text, which would give month -2 and make
        ' DateTime throw.
        Dim dtmSQLStartDate As Date = New DateTime(CInt(Val(strYear)), 3 * Val(strQuarter) - 2, 1)

        ' Goes to the first day of the quarter's last month, steps one month on, then back one
        ' day. For quarter 4 that is December 1, then January 1, then December 31, so the year
        ' rollover is handled by AddMonths.
        Dim dtmSQLEndDate As DateTime = New DateTime(dtmSQLStartDate.Year, dtmSQLStartDate.Month + 2, 1).AddMonths(1).AddDays(-1)
        Dim dtmTmpSQLStartDate As Date = New DateTime(CInt(Val(strYear)), 3 * Val(strQuarter) - 2, 1).AddMonths(3)
        Dim dtmTmpSQLEndDate As DateTime

        ' Same approach but two months on from the last month. For quarter 1 that is March 1, then
        ' May 1, then April 30, one month after the quarter ends.
        dtmTmpSQLEndDate = New DateTime(dtmSQLStartDate.Year, dtmSQLStartDate.Month + 2, 1).AddMonths(2).AddDays(-1)

        ' RetrieveCompanyInfomation fills the Hashtable, and the lines below read it by the
        ' integer keys 0 to 7. Keys 5, 6 and 7 are joined with single spaces into one line.
        RetrieveCompanyInfomation(collection)

        TextBox1.Text = GetStateID(StateState, PR_StateIDType._SUIID)
        TextBox2.Text = dtmSQLEndDate.ToShortDateString()
        TextBox3.Text = dtmTmpSQLEndDate.ToShortDateString
        TextBox4.Text = CStr(collection.Item(0))
        TextBox5.Text = CStr(collection.Item(1))
        TextBox6.Text = CStr(collection.Item(2))
        TextBox7.Text = CStr(collection.Item(3))
        TextBox8.Text = CStr(collection.Item(4))
        TextBox9.Text = collection.Item(5) & " " & collection.Item(6) & " " & collection.Item(7)

        ' TextBox34 and TextBox35 repeat the ID and the quarter-end date so that PrintReport can
        ' use them as the header of each wage-list page.
        TextBox34.Text = TextBox1.Text
        TextBox35.Text = TextBox2.Text

        Dim dbRate As Single = Convert.ToSingle(GetStateSetupInfo(g_Year, StateState, 2))

        ' The quarter is split into its three calendar months for the headcounts. Month one ends
        ' the day before the second month starts; for quarter 1 that is January 1 to January 31.
        Dim dtmSQLStartDate1 As Date = dtmSQLStartDate
        Dim dtmSQLEndDate1 As Date = New DateTime(dtmSQLStartDate.Year, dtmSQLStartDate.Month + 1, 1).AddDays(-1)

        TextBox11.Text = CStr(GetNumberOfEmployeesSubjecttoSUIForState(dtmSQLStartDate1, dtmSQLEndDate1, StateState, 0))
        TextBox10.Text = dtmSQLStartDate1.ToString("MM/dd/yyyy")

        ' Month two runs from the 1st of the second month to the day before the third month; for
        ' quarter 1 that is February 1 to February 28 or 29. The start month is at most 10, so
        ' Month+2 never goes past 12.
        dtmSQLEndDate1 = New DateTime(dtmSQLStartDate.Year, dtmSQLStartDate.Month + 2, 1).AddDays(-1)
        dtmSQLStartDate1 = New DateTime(dtmSQLStartDate.Year, dtmSQLStartDate.Month + 1, 1)

        TextBox13.Text = CStr(GetNumberOfEmployeesSubjecttoSUIForState(dtmSQLStartDate1, dtmSQLEndDate1, StateState, 0))
        TextBox12.Text = dtmSQLStartDate1.ToString("MM/dd/yyyy")

        ' Month three reuses the quarter end date, so its end always matches TextBox2.
        dtmSQLStartDate1 = New DateTime(dtmSQLStartDate.Year, dtmSQLStartDate.Month + 2, 1)
        dtmSQLEndDate1 = dtmSQLEndDate

        TextBox15.Text = CStr(GetNumberOfEmployeesSubjecttoSUIForState(dtmSQLStartDate1, dtmSQLEndDate1, StateState, 0))
        TextBox14.Text = dtmSQLStartDate1.ToString("MM/dd/yyyy")


        ' TextBox19 is the total wages minus the taxable wages, worked out from the rounded text
        ' values. For example, 25,000.00 minus 21,000.00 gives 4,000.00.
        TextBox18.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(dtmSQLStartDate, dtmSQLEndDate, StateState), 2)
        TextBox20.Text = FormatNumber(GetStateTaxableWagesForSUI(dtmSQLStartDate, dtmSQLEndDate, StateState, dbRate, Nothing), 2)
        TextBox19.Text = FormatNumber(Double.Parse(TextBox18.Text) - Double.Parse(TextBox20.Text), 2)
        ' The tax is taxable wages times the decimal rate in TextBox17. For example, 21,000.00
        ' times 0.0270 gives 567.00.
        TextBox21.Text = FormatNumber(Double.Parse(TextBox20.Text) * Double.Parse(TextBox17.Text), 2)

        TextBox22.Text = "0.00"
        TextBox23.Text = "0.00"
        TextBox24.Text = "0.00"
        TextBox25.Text = FormatNumber(Double.Parse(TextBox21.Text), 2)
        TextBox26.Text = "0.00"
        ' The amount is copied into TextBox27 only when it is above 9.99, otherwise the box stays
        ' empty. PrintReport checks for that empty box and leaves the field blank.
        TextBox27.Text = IIf(Double.Parse(TextBox25.Text) > 9.99, TextBox25.Text, "")

        Call AddEmployeeSUIInfo()

    End Sub

    ''' <summary>
    ''' The rate is rounded to two decimals once. It is then shown as a percentage and as a fraction
    ''' with four decimals, so 2.7 becomes "2.70%" and "0.0270".
    ''' </summary>
    Private Sub RetrieveStateTaxesInformation()

        Dim sngEmployerRate As Single = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 1), 2)

        TextBox16.Text = FormatNumber(sngEmployerRate, 2) + "%"
        TextBox17.Text = FormatNumber(sngEmployerRate / 100, 4)

    End Sub

    Private Sub ActPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub

    ''' <summary>
    ''' Builds the PDF from what the form shows, not from fresh queries, so edits the user makes to
    ''' the text boxes or grids appear in the printout.
    ''' </summary>
    Private Sub PrintReport()

        Dim fntText As New Font("Arial", 11)
        Dim fntText9 As New Font("Arial", 9)

        ' Shows the first tab and clears any pages left from an earlier print before drawing
        ' starts.
        TabControl1.SelectedIndex = 0
        C1PdfDocument1.Clear()

        Dim InputFile As String = g_strDatabasePath + g_strMyCompanyID + "WorkingNotes/"
        Dim OutputFile As String = InputFile + "Arizona UC-018.pdf"
        If Not IO.Directory.Exists(InputFile) Then IO.Directory.CreateDirectory(InputFile)

        Dim nLeft As Integer = 0
        Dim nTop As Integer = 0

        ' These factors convert on-screen control positions to PDF page coordinates for pages two
        ' onward. For example, a text box at X=400, Y=300 is drawn at 290, 213.
        Dim fScaleX As Single = 0.725!
        Dim fScaleY As Single = 0.71!

        Dim rcf As RectangleF
        Dim sf As StringFormat

        rcf = C1PdfDocument1.PageRectangle

        sf = New StringFormat()

        Try
            Dim Image1 = My.Resources._19_UC_018_1
            C1PdfDocument1.DrawImage(Image1, C1PdfDocument1.PageRectangle)
            ' A negative picture-box Y means the panel is scrolled. Resetting the scroll puts
            ' child controls back at their unscrolled Location values.
            If C1PictureBox1.Bounds.Location.Y < 0 Then
                Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' Page one fields use fixed page offsets with left alignment in a wide 25-high box,
            ' centred vertically on each Y value.
            rcf = New RectangleF(0, 0, 1000, 25)

            rcf.Y = nTop + 60
            rcf.X = nLeft + 490
            C1PdfDocument1.DrawString(TextBox1.Text, fntText, Brushes.Black, rcf, sf)
            rcf.Y = nTop + 78
            C1PdfDocument1.DrawString(TextBox2.Text, fntText, Brushes.Black, rcf, sf)
            rcf.Y = nTop + 96
            C1PdfDocument1.DrawString(TextBox3.Text, fntText, Brushes.Black, rcf, sf)
            rcf.Y = nTop + 114
            C1PdfDocument1.DrawString(TextBox4.Text, fntText, Brushes.Black, rcf, sf)

            rcf.X = nLeft + 40
            rcf.Y = nTop + 118
            C1PdfDocument1.DrawString(TextBox5.Text, fntText, Brushes.Black, rcf, sf)
            rcf.Y = nTop + 132
            C1PdfDocument1.DrawString(TextBox6.Text, fntText, Brushes.Black, rcf, sf)
            rcf.Y = nTop + 150
            C1PdfDocument1.DrawString(TextBox7.Text, fntText, Brushes.Black, rcf, sf)
            rcf.Y = nTop + 168
            C1PdfDocument1.DrawString(TextBox8.Text, fntText, Brushes.Black, rcf, sf)
            rcf.Y = nTop + 186
            C1PdfDocument1.DrawString(TextBox9.Text, fntText, Brushes.Black, rcf, sf)

            rcf.Y = nTop + 296
            rcf.X = nLeft + 60
            C1PdfDocument1.DrawString(TextBox10.Text, fntText, Brushes.Black, rcf, sf)
            rcf.X = nLeft + 200
            C1PdfDocument1.DrawString(TextBox11.Text, fntText, Brushes.Black, rcf, sf)

            rcf.Y = nTop + 318
            rcf.X = nLeft + 60
            C1PdfDocument1.DrawString(TextBox12.Text, fntText, Brushes.Black, rcf, sf)
            rcf.X = nLeft + 200
            C1PdfDocument1.DrawString(TextBox13.Text, fntText, Brushes.Black, rcf, sf)

            rcf.Y = nTop + 340
            rcf.X = nLeft + 60
            C1PdfDocument1.DrawString(TextBox14.Text, fntText, Brushes.Black, rcf, sf)
            rcf.X = nLeft + 200
            C1PdfDocument1.DrawString(TextBox15.Text, fntText, Brushes.Black, rcf, sf)

            rcf.Y = nTop + 311
            rcf.X = nLeft + 520
            C1PdfDocument1.DrawString(TextBox17.Text, fntText, Brushes.Black, rcf, sf)

            rcf.Y = nTop + 685
            rcf.X = nLeft + 80
            C1PdfDocument1.DrawString(TextBox30.Text, fntText, Brushes.Black, rcf, sf)
            rcf.X = nLeft + 335
            C1PdfDocument1.DrawString(TextBox32.Text, fntText, Brushes.Black, rcf, sf)

            rcf.Y = nTop + 710
            rcf.X = nLeft + 80
            C1PdfDocument1.DrawString(TextBox31.Text, fntText, Brushes.Black, rcf, sf)
            rcf.X = nLeft + 335
            C1PdfDocument1.DrawString(TextBox33.Text, fntText, Brushes.Black, rcf, sf)

            ' The money fields are right-aligned in a 65-wide box, so the decimals line up against
            ' the form's right edge. FormatNumber may include a currency sign, which is removed
            ' before drawing.
            rcf = New RectangleF(nLeft, nTop, 65, 25)
            sf.Alignment = StringAlignment.Far

            rcf.X = nLeft + 510
            rcf.Y = nTop + 215
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox18.Text), 2).ToString.Replace("$", ""), fntText, Brushes.Black, rcf, sf)
            rcf.Y = nTop + 240
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox19.Text), 2).ToString.Replace("$", ""), fntText, Brushes.Black, rcf, sf)
            rcf.Y = nTop + 265
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox20.Text), 2).ToString.Replace("$", ""), fntText, Brushes.Black, rcf, sf)
            rcf.Y = nTop + 290
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox21.Text), 2).ToString.Replace("$", ""), fntText, Brushes.Black, rcf, sf)

            rcf.Y = nTop + 326
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox22.Text), 2).ToString.Replace("$", ""), fntText, Brushes.Black, rcf, sf)
            rcf.Y = nTop + 355
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox23.Text), 2).ToString.Replace("$", ""), fntText, Brushes.Black, rcf, sf)
            rcf.Y = nTop + 380
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox24.Text), 2).ToString.Replace("$", ""), fntText, Brushes.Black, rcf, sf)
            rcf.Y = nTop + 405
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox25.Text), 2).ToString.Replace("$", ""), fntText, Brushes.Black, rcf, sf)
            rcf.Y = nTop + 430
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox26.Text), 2).ToString.Replace("$", ""), fntText, Brushes.Black, rcf, sf)
            rcf.Y = nTop + 455
            ' Parsing an empty TextBox27 would throw, so the line-9 field is drawn only when
            ' RetrieveInfomation has set a value.
            If TextBox27.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox27.Text), 2).ToString.Replace("$", ""), fntText, Brushes.Black, rcf, sf)

            rcf.X = nLeft + 500
            rcf.Y = nTop + 650
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox28.Text), 2).ToString.Replace("$", ""), fntText, Brushes.Black, rcf, sf)
            rcf.Y = nTop + 668
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox29.Text), 2).ToString.Replace("$", ""), fntText, Brushes.Black, rcf, sf)

            ' Grid 1 rows go 18 units apart from Y=540 without any page break, so a long grid runs
            ' past the space the form provides. Columns 1, 4 and 2, and 5 are drawn as ID, name
            ' and amount.
            If C1FlexGrid1.Rows.Count > 0 Then
                Dim nIndex As Integer = 0
                Dim nEmployees As Integer = 1
                Dim nHeight As Integer = 18

                For i As Integer = 0 To C1FlexGrid1.Rows.Count - 1
                    rcf = New RectangleF(nLeft, nTop, 1000, 25)

                    sf.LineAlignment = StringAlignment.Center
                    sf.Alignment = StringAlignment.Near
                    rcf.Y = nTop + 540 + nHeight * nIndex
                    rcf.X = nLeft + 60
                    C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 1).ToString, fntText, Brushes.Black, rcf, sf)
                    rcf.X = nLeft + 200
                    C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 4).ToString & " " & C1FlexGrid1.Item(i, 2).ToString, fntText, Brushes.Black, rcf, sf)

                    rcf = New RectangleF(nLeft, nTop, 65, 25)
                    sf.Alignment = StringAlignment.Far
                    rcf.Y = nTop + 540 + nHeight * nIndex
                    rcf.X = nLeft + 500
                    C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1.Item(i, 5), 2).ToString.Replace("$", ""), fntText, Brushes.Black, rcf, sf)
                    nIndex = nIndex + 1
                Next
            End If

            ' Grid 2 goes on continuation pages that use the second form image, with every
            ' position taken from TextBox34 to TextBox41 through the scale factors.
            If C1FlexGrid2.Rows.Count > 0 Then
                Dim sngTotal As Decimal = 0.0

                TabControl1.SelectedIndex = 1
                C1PdfDocument1.NewPage()
                Dim Image2 = My.Resources._19_UC_018_2
                C1PdfDocument1.DrawImage(Image2, C1PdfDocument1.PageRectangle)
                If C1PictureBox2.Bounds.Location.Y < 0 Then
                    Panel2.AutoScrollPosition = New Point(0, 0)
                End If

                sf.LineAlignment = StringAlignment.Center
                sf.Alignment = StringAlignment.Near

                rcf = New RectangleF(nLeft, nTop, 1000, 25)

                ' Location is read after the scroll reset above, so the scaled positions do not
                ' depend on how far the panel was scrolled.
                rcf.Y = nTop + TextBox34.Location.Y * fScaleY
                rcf.X = nLeft + TextBox34.Location.X * fScaleX
                C1PdfDocument1.DrawString(TextBox34.Text, fntText, Brushes.Black, rcf, sf)
                rcf.Y = nTop + TextBox35.Location.Y * fScaleY
                C1PdfDocument1.DrawString(TextBox35.Text, fntText, Brushes.Black, rcf, sf)

                rcf.Y = nTop + TextBox36.Location.Y * fScaleY
                rcf.X = nLeft + TextBox36.Location.X * fScaleX
                C1PdfDocument1.DrawString(TextBox36.Text, fntText, Brushes.Black, rcf, sf)
                rcf.X = nLeft + TextBox37.Location.X * fScaleX
                C1PdfDocument1.DrawString(TextBox37.Text, fntText, Brushes.Black, rcf, sf)

                Dim nEmp As Integer = 0
                Dim nIndex As Integer = 1
                Const nMaxRowCount As Integer = 25
                Dim nMaxHeight As Integer = 24
                Dim nPage As Integer = 2

                For i As Integer = 0 To C1FlexGrid2.Rows.Count - 1
                    ' After 25 rows, the page subtotal is drawn at TextBox38, a fresh page with
                    ' the same image and header is started, and the row counter and subtotal are
                    ' reset.
                    If nEmp = nMaxRowCount Then
                        'New Page
                        rcf = New RectangleF(nLeft, nTop, 90, 25)
                        sf.Alignment = StringAlignment.Far

                        rcf.Y = nTop + TextBox38.Location.Y * fScaleY
                        rcf.X = nLeft + TextBox38.Location.X * fScaleX

                        ' The subtotal covers only the rows on the current page, because sngTotal
                        ' is cleared every time a new page starts.
                        C1PdfDocument1.DrawString(FormatNumber(sngTotal, 2).ToString.Replace("$", ""), fntText, Brushes.Black, rcf, sf)
                        nPage = nPage + 1
                        C1PdfDocument1.NewPage()

                        C1PdfDocument1.DrawImage(Image2, C1PdfDocument1.PageRectangle)

                        rcf = New RectangleF(nLeft, nTop, 1000, 25)

                        sf.LineAlignment = StringAlignment.Center
                        sf.Alignment = StringAlignment.Near

                        rcf.Y = nTop + TextBox34.Location.Y * fScaleY
                        rcf.X = nLeft + TextBox34.Location.X * fScaleX
                        C1PdfDocument1.DrawString(TextBox34.Text, fntText, Brushes.Black, rcf, sf)
                        rcf.X = nLeft + TextBox35.Location.X * fScaleX
                        C1PdfDocument1.DrawString(TextBox35.Text, fntText, Brushes.Black, rcf, sf)

                        rcf.Y = nTop + TextBox36.Location.Y * fScaleY
                        rcf.X = nLeft + TextBox36.Location.X * fScaleX
                        C1PdfDocument1.DrawString(TextBox36.Text, fntText, Brushes.Black, rcf, sf)
                        rcf.X = nLeft + TextBox37.Location.X * fScaleX
                        C1PdfDocument1.DrawString(TextBox37.Text, fntText, Brushes.Black, rcf, sf)

                        nEmp = 0
                        sngTotal = 0
                    End If

                    rcf = New RectangleF(nLeft, nTop, 1000, 25)

                    sf.LineAlignment = StringAlignment.Center
                    sf.Alignment = StringAlignment.Near

                    ' The rows go 24 units apart, starting at TextBox39's scaled Y. For example,
                    ' the third row on a page (nEmp=2) is 48 units below the first.
                    rcf.Y = nTop + TextBox39.Location.Y * fScaleY + nMaxHeight * nEmp
                    rcf.X = nLeft + TextBox39.Location.X * fScaleX
                    C1PdfDocument1.DrawString(C1FlexGrid2.Item(i, 1).ToString, fntText, Brushes.Black, rcf, sf)

                    rcf.X = nLeft + TextBox40.Location.X * fScaleX
                    C1PdfDocument1.DrawString(C1FlexGrid2.Item(i, 4).ToString & " " & C1FlexGrid2.Item(i, 2).ToString, fntText, Brushes.Black, rcf, sf)

                    rcf = New RectangleF(nLeft, nTop, 90, 25)
                    sf.Alignment = StringAlignment.Far

                    rcf.Y = nTop + TextBox41.Location.Y * fScaleY + nMaxHeight * nEmp
                    rcf.X = nLeft + TextBox41.Location.X * fScaleX

                    C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid2.Item(i, 5), 2).ToString.Replace("$", ""), fntText, Brushes.Black, rcf, sf)

                    ' Column 5 is added to the Decimal page total with implicit conversion, so a
                    ' non-numeric cell throws and is caught below.
                    sngTotal = sngTotal + C1FlexGrid2.Item(i, 5)

                    nEmp = nEmp + 1
                    nIndex = nIndex + 1
                Next

                ' This writes the subtotal for the last page, which the loop never flushes because
                ' it only writes a subtotal when a page fills up.
                rcf = New RectangleF(nLeft, nTop, 90, 25)
                sf.Alignment = StringAlignment.Far

                rcf.Y = nTop + TextBox38.Location.Y * fScaleY
                rcf.X = nLeft + TextBox38.Location.X * fScaleX

                C1PdfDocument1.DrawString(FormatNumber(sngTotal, 2).ToString.Replace("$", ""), fntText, Brushes.Black, rcf, sf)
            End If

            ' The file is saved with a fixed name, so each print overwrites the one before, and
            ' then StartAndWaitProcess opens it.
            C1PdfDocument1.Save(OutputFile)
            StartAndWaitProcess(OutputFile)

        Catch ex As Exception
            ' Any error in drawing, parsing or saving shows a message and ends the print. Exit Sub
            ' still runs the Finally block.
            MsgBox("Error: " + ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
            Exit Sub
        Finally
            ' The output file is deleted on both success and failure once StartAndWaitProcess
            ' returns, so no PDF is left in WorkingNotes.
            If System.IO.File.Exists(OutputFile) = True Then
                My.Computer.FileSystem.DeleteFile(OutputFile)
            End If
        End Try

    End Sub

End Class
