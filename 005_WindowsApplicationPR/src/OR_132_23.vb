' Fills a quarterly state SUI report screen from company, state and payroll data, then renders
' that screen as a PDF over scanned form images. On load, RetrieveInfomation works out the
' quarter's date range from the global year and quarter and fills the text boxes and the employee
' grid. PrintReport reads those same controls back. It places each value by scaling the on-screen
' position of a matching template text box, pages the grid rows, and adds up column totals. It
' then saves the PDF, opens it, and deletes the file afterwards.
Imports System.IO

Partial Friend Class OR_132_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The visual style is applied before the controls are filled, and all data comes from globals
    ''' set before the form opens.
    ''' </summary>
    Private Sub OR_132_23_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle

        Call RetrieveInfomation()

    End Sub
    Private Sub RetrieveInfomation()
        Dim startDate As Date, endDate As Date
        Dim SUIRate As Single
        Dim hshTable As Hashtable

        Dim strSelectStateCode As String = g_strState

        hshTable = New Hashtable

        Dim iYear As String = CStr(g_Year)
        Dim iQuarter As String = CStr(g_Quarter)

        ' The quarter's first month is 3*Q-2, so quarter 3 gives month 7, day 1. A quarter outside
        ' 1..4 makes the Date constructor throw.
        startDate = New Date(Val(iYear), 3 * Val(iQuarter) - 2, 1)

        ' This is the first day of the quarter's last month, for example month 7 + 2 = 9. It never
        ' passes 12, because the start month is at most 10.
        Dim dateEnd As New Date(startDate.Year, startDate.Month + 2, 1)
        ' Adding a month and stepping back one day gives the quarter's true last day whatever the
        ' month length, for example day 1 of month 9 → day 1 of month 10 → day 30 of month 9.
        endDate = dateEnd.AddMonths(1).AddDays(-1)

        ' The call fills the hashtable. Key 1 goes to TextBox1 and key 0 to TextBox21; a missing
        ' key leaves Nothing, which shows as an empty box.
        Call RetrieveCompanyInfomation(hshTable)

        TextBox1.Text = hshTable.Item(1)
        TextBox21.Text = hshTable.Item(0)

        TextBox2.Text = GetStateID(strSelectStateCode, PR_StateIDType._SUIID)

        TextBox3.Text = iQuarter
        ' Only the last two digits of a four-digit year are shown and printed.
        TextBox5.Text = Mid(iYear, 3, 2)

        SUIRate = Convert.ToSingle(GetStateSetupInfo(g_Year, strSelectStateCode, 3)) ' 3:SUIRate
        ' The quarter's total is stored as formatted text, and PrintReport parses it back with
        ' Double.Parse. An empty or non-numeric value therefore fails at print time.
        TextBox4.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(startDate, endDate, strSelectStateCode), 2)

        ' Fills the grid with one row per employee. PrintReport reads columns 1 through 9 of each
        ' row.
        Call New_OR_Form132_AddEmployeeSUIInfo(C1FlexGrid1, startDate, endDate)

    End Sub

    Private Sub ActPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Call PrintReport()
    End Sub
    Private Sub PrintReport()

        Dim myFont As New Font("細明體", 11)

        ' Clearing first stops a second print from adding pages to the document built by the
        ' previous one.
        C1PdfDocument1.Clear()

        ' Location of file 
        Dim myFile As String = g_strDatabasePath & g_strMyCompanyID & "-FreeForm.pdf"

        ' This path is deleted again in the Finally block, so no copy stays in the database
        ' folder.
        Dim newFile As String = myFile

        '--------- global parameters to print a new report form-----------
        Dim X As Integer = 0
        Dim Y As Integer = 0
        ' These factors turn screen coordinates of the template text boxes into PDF positions. A
        ' box at X=400, Y=500 prints at 290, 350, so moving a designer control moves the printed
        ' text.
        Dim fragment_x As Single = 0.725
        Dim fragment_y As Single = 0.7
        ' The running totals cover every grid row on every page. They are printed once, on the
        ' last page.
        Dim TotalTotalWages, TotalWages1, TotalWages2, TotalWages3, Total As Decimal

        Dim I As Long = 0

        ' Vertical distance between consecutive grid rows on a page, added once per row already
        ' drawn on that page.
        Dim row_increment As Integer = 72
        '---end of--global parameters to print a new report form---------

        Dim PageRange As RectangleF = C1PdfDocument1.PageRectangle
        Dim myFormat As New StringFormat
        Dim Pic As Image

        Try
            '------Print Page 1------
            If C1PictureBox1.Bounds.Location.Y < 0 Then
                ' Control locations inside an auto-scrolled panel move with the scroll offset.
                ' Resetting the scroll to the origin keeps the layout measurements unshifted.
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            ' Draw Image top form 1
            Pic = My.Resources.OR_Form_132_p1_23
            ' The form image fills the whole page, and every string is drawn over it.
            C1PdfDocument1.DrawImage(Pic, C1PdfDocument1.PageRectangle)

            myFormat.LineAlignment = StringAlignment.Center
            myFormat.Alignment = StringAlignment.Near

            ' A 25-high band with centered line alignment puts each text vertically around the
            ' scaled Y. The 1000 width leaves room for long left-aligned names.
            PageRange = New RectangleF(X, Y, 1000, 25)
            PageRange.Y = Y + TextBox1.Location.Y * fragment_y
            PageRange.X = X + TextBox1.Location.X * fragment_x

            C1PdfDocument1.DrawString(TextBox1.Text, myFont, Brushes.Black, PageRange, myFormat)

            PageRange.X = X + TextBox21.Location.X * fragment_x
            PageRange.Y = Y + TextBox21.Location.Y * fragment_y

            C1PdfDocument1.DrawString(TextBox21.Text, myFont, Brushes.Black, PageRange, myFormat)

            ' TextBox2, TextBox3 and TextBox5 only set X, so they reuse the Y taken from
            ' TextBox21.
            PageRange.X = X + TextBox2.Location.X * fragment_x
            C1PdfDocument1.DrawString(TextBox2.Text, myFont, Brushes.Black, PageRange, myFormat)

            PageRange.X = X + TextBox3.Location.X * fragment_x
            C1PdfDocument1.DrawString(TextBox3.Text, myFont, Brushes.Black, PageRange, myFormat)

            PageRange.X = X + TextBox5.Location.X * fragment_x
            C1PdfDocument1.DrawString(TextBox5.Text, myFont, Brushes.Black, PageRange, myFormat)

            ' Amounts are right-aligned in a 110-wide box, so the text ends 110 units right of the
            ' scaled X.
            PageRange = New RectangleF(X, Y, 110, 25)

            myFormat.Alignment = StringAlignment.Far

            PageRange.X = X + TextBox4.Location.X * fragment_x
            PageRange.Y = Y + TextBox4.Location.Y * fragment_y
            ' Any "$" is removed from the formatted amount before it is drawn.
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox4.Text), 2).ToString.Replace("$", ""), myFont, Brushes.Black, PageRange, myFormat)

            '  limit to print all rows in flexgrid1
            Dim pageLimit As Integer = 0
            Dim page As Integer = 1

            If C1FlexGrid1.Rows.Count > 0 Then
                For row = 0 To C1FlexGrid1.Rows.Count - 1
                    'call New page
                    If (page = 1 And pageLimit = 6) Or (page > 1 And pageLimit = 8) Then
                        C1PdfDocument1.NewPage()
                        Pic = My.Resources.OR_Form_132_p2_23
                        ' Continuation pages use the second form image and repeat the state ID,
                        ' quarter and year in their own header positions.
                        C1PdfDocument1.DrawImage(Pic, C1PdfDocument1.PageRectangle)
                        ' to track when new page is called out
                        page = page + 1

                        myFormat.LineAlignment = StringAlignment.Center
                        myFormat.Alignment = StringAlignment.Near

                        PageRange = New RectangleF(X, Y, 1000, 25)

                        PageRange.Y = Y + TextBox24.Location.Y * fragment_y
                        PageRange.X = X + TextBox24.Location.X * fragment_x
                        C1PdfDocument1.DrawString(TextBox2.Text, myFont, Brushes.Black, PageRange, myFormat)
                        PageRange.X = X + TextBox23.Location.X * fragment_x
                        C1PdfDocument1.DrawString(TextBox3.Text, myFont, Brushes.Black, PageRange, myFormat)
                        PageRange.X = X + TextBox22.Location.X * fragment_x
                        C1PdfDocument1.DrawString(TextBox5.Text, myFont, Brushes.Black, PageRange, myFormat)
                        ' Resetting the counter makes the next row's offset start again at the top
                        ' row position of the new page.
                        pageLimit = 0

                    End If


                    ' Alignment goes back to Near here because the previous row left it at Far for
                    ' its amounts.
                    PageRange = New RectangleF(X, Y, 1000, 25)

                    myFormat.LineAlignment = StringAlignment.Center
                    myFormat.Alignment = StringAlignment.Near

                    ' Continuation pages use a different set of template boxes (TextBox32…25) from
                    ' page 1 (TextBox7…14 and TextBox6), because the two form images have
                    ' different row positions.
                    If page > 1 Then

                        ' Row Y is the template Y*0.7 plus 72 per earlier row on the page. The
                        ' third row (pageLimit 2) sits 144 below the first.
                        PageRange.Y = Y + TextBox32.Location.Y * fragment_y + row_increment * pageLimit
                        PageRange.X = X + TextBox32.Location.X * fragment_x
                        ' Appending "" prints an empty cell in column 1 as blank text.
                        C1PdfDocument1.DrawString(C1FlexGrid1(row, 1) & "", myFont, Brushes.Black, PageRange, myFormat)

                        PageRange.X = X + TextBox31.Location.X * fragment_x + 2
                        C1PdfDocument1.DrawString(C1FlexGrid1(row, 2).ToString, myFont, Brushes.Black, PageRange, myFormat)

                        PageRange.X = X + TextBox30.Location.X * fragment_x
                        C1PdfDocument1.DrawString(C1FlexGrid1(row, 3).ToString, myFont, Brushes.Black, PageRange, myFormat)

                        PageRange.X = X + TextBox29.Location.X * fragment_x
                        C1PdfDocument1.DrawString(C1FlexGrid1(row, 4).ToString, myFont, Brushes.Black, PageRange, myFormat)
                        I = I + C1FlexGrid1(row, 4)

                        ' Money columns use narrower 80-wide right-aligned boxes so their decimal
                        ' points line up at the box's right edge.
                        PageRange = New RectangleF(X, Y, 80, 25)
                        myFormat.Alignment = StringAlignment.Far

                        PageRange.Y = Y + TextBox28.Location.Y * fragment_y + row_increment * pageLimit
                        PageRange.X = X + TextBox28.Location.X * fragment_x
                        C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1(row, 5), 2).ToString.Replace("$", ""), myFont, Brushes.Black, PageRange, myFormat)

                        TotalWages1 = TotalWages1 + C1FlexGrid1(row, 5)

                        ' Column 6 takes its own Y from TextBox33, and columns 7–9 reuse that Y
                        ' with only their X changed.
                        PageRange.Y = Y + TextBox33.Location.Y * fragment_y + row_increment * pageLimit
                        PageRange.X = X + TextBox33.Location.X * fragment_x
                        C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1(row, 6), 2).ToString.Replace("$", ""), myFont, Brushes.Black, PageRange, myFormat)

                        PageRange.X = X + TextBox27.Location.X * fragment_x
                        C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1(row, 7), 2).ToString.Replace("$", ""), myFont, Brushes.Black, PageRange, myFormat)

                        PageRange.X = X + TextBox26.Location.X * fragment_x
                        C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1(row, 8), 2).ToString.Replace("$", ""), myFont, Brushes.Black, PageRange, myFormat)

                        PageRange.X = X + TextBox25.Location.X * fragment_x
                        C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1(row, 9), 2).ToString.Replace("$", ""), myFont, Brushes.Black, PageRange, myFormat)

                        ' Totals map by column: 5 to TotalWages1 (TextBox16), 6 to TotalWages3
                        ' (TextBox17), 7 to TotalTotalWages (TextBox18), 8 to Total (TextBox19)
                        ' and 9 to TotalWages2 (TextBox20).
                        TotalWages3 = TotalWages3 + C1FlexGrid1(row, 6)
                        TotalTotalWages = TotalTotalWages + C1FlexGrid1(row, 7)
                        Total = Total + C1FlexGrid1(row, 8)
                        TotalWages2 = TotalWages2 + C1FlexGrid1(row, 9)

                    Else
                        ' The page 1 branch mirrors the branch above, using the first form's
                        ' template positions and the same total updates.
                        PageRange.Y = Y + TextBox7.Location.Y * fragment_y + row_increment * pageLimit
                        PageRange.X = X + TextBox7.Location.X * fragment_x
                        C1PdfDocument1.DrawString(C1FlexGrid1(row, 1) & "", myFont, Brushes.Black, PageRange, myFormat)

                        PageRange.X = X + TextBox8.Location.X * fragment_x + 2
                        C1PdfDocument1.DrawString(C1FlexGrid1(row, 2).ToString, myFont, Brushes.Black, PageRange, myFormat)

                        PageRange.X = X + TextBox9.Location.X * fragment_x
                        C1PdfDocument1.DrawString(C1FlexGrid1(row, 3).ToString, myFont, Brushes.Black, PageRange, myFormat)

                        PageRange.X = X + TextBox10.Location.X * fragment_x
                        C1PdfDocument1.DrawString(C1FlexGrid1(row, 4).ToString, myFont, Brushes.Black, PageRange, myFormat)
                        I = I + C1FlexGrid1(row, 4)

                        PageRange = New RectangleF(X, Y, 80, 25)

                        myFormat.Alignment = StringAlignment.Far

                        PageRange.Y = Y + TextBox11.Location.Y * fragment_y + row_increment * pageLimit
                        PageRange.X = X + TextBox11.Location.X * fragment_x
                        C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1(row, 5), 2).ToString.Replace("$", ""), myFont, Brushes.Black, PageRange, myFormat)

                        TotalWages1 = TotalWages1 + C1FlexGrid1(row, 5)

                        PageRange.Y = Y + TextBox6.Location.Y * fragment_y + row_increment * pageLimit
                        PageRange.X = X + TextBox6.Location.X * fragment_x
                        C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1(row, 6), 2).ToString.Replace("$", ""), myFont, Brushes.Black, PageRange, myFormat)

                        PageRange.X = X + TextBox12.Location.X * fragment_x
                        C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1(row, 7), 2).ToString.Replace("$", ""), myFont, Brushes.Black, PageRange, myFormat)

                        PageRange.X = X + TextBox13.Location.X * fragment_x
                        C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1(row, 8), 2).ToString.Replace("$", ""), myFont, Brushes.Black, PageRange, myFormat)

                        PageRange.X = X + TextBox14.Location.X * fragment_x
                        C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1(row, 9), 2).ToString.Replace("$", ""), myFont, Brushes.Black, PageRange, myFormat)

                        TotalWages3 = TotalWages3 + C1FlexGrid1(row, 6)

                        TotalTotalWages = TotalTotalWages + C1FlexGrid1(row, 7)
                        Total = Total + C1FlexGrid1(row, 8)
                        TotalWages2 = TotalWages2 + C1FlexGrid1(row, 9)

                    End If

                    ' Counts rows drawn on the current page. It drives both the row offset and the
                    ' 6/8 page break.
                    pageLimit = pageLimit + 1

                Next
            End If

            ' When every row fits on page 1, including an empty grid, the continuation page is
            ' still added. The totals are drawn on it, so the PDF always has at least two pages.
            If page = 1 Then
                'call New page
                C1PdfDocument1.NewPage()
                Pic = My.Resources.OR_Form_132_p2_23
                C1PdfDocument1.DrawImage(Pic, C1PdfDocument1.PageRectangle)

                ' to track when new page is called out
                page = page + 1

                myFormat.LineAlignment = StringAlignment.Center
                myFormat.Alignment = StringAlignment.Near

                PageRange = New RectangleF(X, Y, 1000, 25)

                PageRange.Y = Y + TextBox24.Location.Y * fragment_y
                PageRange.X = X + TextBox24.Location.X * fragment_x
                C1PdfDocument1.DrawString(TextBox2.Text, myFont, Brushes.Black, PageRange, myFormat)
                PageRange.X = X + TextBox23.Location.X * fragment_x
                C1PdfDocument1.DrawString(TextBox3.Text, myFont, Brushes.Black, PageRange, myFormat)
                PageRange.X = X + TextBox22.Location.X * fragment_x
                C1PdfDocument1.DrawString(TextBox5.Text, myFont, Brushes.Black, PageRange, myFormat)

            End If

            ' The totals are drawn on whichever page is current, which is always a continuation
            ' page at this point.
            PageRange = New RectangleF(X, Y, 1000, 25)

            myFormat.LineAlignment = StringAlignment.Center
            myFormat.Alignment = StringAlignment.Near

            ' The fixed +10 and +15 nudges set the total lines slightly below their scaled
            ' template positions.
            PageRange.Y = Y + TextBox15.Location.Y * fragment_y + 10
            PageRange.X = X + TextBox15.Location.X * fragment_x
            C1PdfDocument1.DrawString(I.ToString, myFont, Brushes.Black, PageRange, myFormat)

            PageRange = New RectangleF(X, Y, 80, 25)

            myFormat.Alignment = StringAlignment.Far

            PageRange.Y = Y + TextBox16.Location.Y * fragment_y + 10
            PageRange.X = X + TextBox16.Location.X * fragment_x
            ' The Decimal total goes through a string into Double.Parse before it is formatted to
            ' two decimals.
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TotalWages1), 2).ToString.Replace("$", ""), myFont, Brushes.Black, PageRange, myFormat)

            PageRange.Y = Y + TextBox17.Location.Y * fragment_y + 15
            PageRange.X = X + TextBox17.Location.X * fragment_x
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TotalWages3), 2).ToString.Replace("$", ""), myFont, Brushes.Black, PageRange, myFormat)

            PageRange.X = X + TextBox18.Location.X * fragment_x
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TotalTotalWages), 2).ToString.Replace("$", ""), myFont, Brushes.Black, PageRange, myFormat)

            PageRange.X = X + TextBox19.Location.X * fragment_x
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Total), 2).ToString.Replace("$", ""), myFont, Brushes.Black, PageRange, myFormat)

            PageRange.X = X + TextBox20.Location.X * fragment_x
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TotalWages2), 2).ToString.Replace("$", ""), myFont, Brushes.Black, PageRange, myFormat)

            ' The PDF is saved and then passed to StartAndWaitProcess. The Finally block removes
            ' the file only after that call returns.
            C1PdfDocument1.Save(newFile)
            Call StartAndWaitProcess(newFile)

            Exit Sub

        Catch ex As Exception

            ' The error text is prefixed with L1000 and shown under the g_MSGText caption. The
            ' Finally block still runs afterwards.
            MsgBox(L1000 & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Exit Sub

        Finally

            ' Finally runs after success and after an error, so a saved file is removed in both
            ' cases.
            If File.Exists(newFile) Then
                My.Computer.FileSystem.DeleteFile(newFile)
            End If

        End Try

    End Sub
End Class
