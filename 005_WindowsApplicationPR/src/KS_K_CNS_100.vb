' Fills a quarterly SUI report form on screen from the global company, state, year and quarter,
' then renders it as a PDF. Loading the form runs RetrieveInfomation, which works out the
' quarter's dates, queries monthly employee counts, wage totals and tax, and fills two grids of
' employee rows. PrintReport reads those text boxes and grids back, using each control's on-screen
' Location, scaled, as its drawing position on the PDF page. Page one carries the header, the
' totals and the first grid. The second grid continues on extra pages of at most 22 rows each. The
' file is saved in a per-company folder, passed to Module_Main.StartAndWaitProcess, and then
' deleted.
Option Explicit On

Imports System.IO
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Report

''' <summary>
''' Printing depends on the designer layout: moving a text box on screen also moves where its value
''' lands in the PDF.
''' </summary>
Friend Class KS_K_CNS_100
    Inherits C1.Win.C1Ribbon.C1RibbonForm
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' The style is applied before the fields are filled. Values are computed once per load, and
    ''' nothing in this class recomputes them later.
    ''' </summary>
    Private Sub KS_K_CNS_100_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = Utility.g_ProgramVisualStyle
        RetrieveInfomation()
    End Sub
    Private Sub RetrieveInfomation()
        Dim strState As String = Utility.g_strState
        Dim strYear As String = Utility.g_Year
        Dim strQuarter As String = Utility.g_Quarter

        ' The quarter's first month is 3*q-2. For example, year 2024 and quarter 2 give April 1.
        Dim datQuarterStart As New Date(Val(strYear), (3 * Val(strQuarter)) - 2, 1)
        Dim datQuarterEnd As New Date(datQuarterStart.Year, datQuarterStart.Month + 2, 1)
        ' Taking the first day of the quarter's last month, adding a month and stepping back a day
        ' gives the month's real last day. For Q2 that is June 1, then July 1, then June 30.
        datQuarterEnd = datQuarterEnd.AddMonths(1).AddDays(-1)

        'Get Company status Infomation
        Dim htbParameters As Hashtable
        htbParameters = New Hashtable()
        ' RetrieveCompanyInfomation fills the hashtable. Key 1 holds the value that PrintReport
        ' draws as the company name.
        RetrieveCompanyInfomation(htbParameters)
        TextBox1.Text = htbParameters(1)
        ' Each header value is copied into a second text box. The page-2 header is drawn from the
        ' copies on every continuation page.
        TextBox26.Text = TextBox1.Text
        TextBox2.Text = Module_Main.GetStateID(Utility.g_strState, PR_StateIDType._SUIID)
        TextBox25.Text = TextBox2.Text
        TextBox3.Text = Format(datQuarterEnd, "yyyy-MM-dd")
        TextBox24.Text = TextBox3.Text
        TextBox4.Text = strQuarter
        TextBox23.Text = TextBox4.Text
        TextBox5.Text = strYear
        TextBox22.Text = TextBox5.Text

        '=========================================================
        Dim datStartDate As Date
        Dim datEndDate As Date
        datStartDate = datQuarterStart
        ' For Q2 this gives April 1 to April 30. Day 1 of the next month minus one day handles 30-
        ' and 31-day months alike.
        datEndDate = New Date(datQuarterStart.Year, datQuarterStart.Month + 1, 1).AddDays(-1)
        TextBox7.Text = GetNumberOfEmployeesSubjecttoSUIForState(datStartDate, datEndDate, strState, 0)

        datStartDate = New Date(datQuarterStart.Year, datQuarterStart.Month + 1, 1)
        ' This is the second month of the quarter, for example May 1 to May 31.
        datEndDate = New Date(datQuarterStart.Year, datQuarterStart.Month + 2, 1).AddDays(-1)
        TextBox8.Text = GetNumberOfEmployeesSubjecttoSUIForState(datStartDate, datEndDate, strState, 0)

        datStartDate = New Date(datQuarterStart.Year, datQuarterStart.Month + 2, 1)
        ' The third month reuses the quarter end, so for Q2 it covers June 1 to June 30.
        datEndDate = datQuarterEnd
        TextBox9.Text = GetNumberOfEmployeesSubjecttoSUIForState(datStartDate, datEndDate, strState, 0)

        '=========================================================
        Dim decSUILimit As Decimal = GetStateSetupInfo(Utility.g_Year, strState, PR_StateSetupType._SUILimit)
        ' The rate is rounded to two decimals through FormatNumber. It is used as a percentage at
        ' the tax line below.
        Dim decSUITax As Decimal = CDec(FormatNumber(GetStateTaxesInfo(Utility.g_strState, Utility.g_Year, PR_StateTaxesType._SUI), 2))
        TextBox10.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(datQuarterStart, datQuarterEnd, strState), 2)
        ' Taxable wages are the subject wages limited by decSUILimit, so they never come from the
        ' same figure as TextBox10.
        TextBox12.Text = FormatNumber(GetStateTaxableWagesForSUI(datQuarterStart, datQuarterEnd, strState, decSUILimit, Nothing), 2)
        ' The excess is the subject wages minus the taxable wages, parsed back from the displayed
        ' text. For example, 50,000.00 minus 30,000.00 gives 20,000.00.
        TextBox11.Text = FormatNumber(Decimal.Parse(TextBox10.Text) - Decimal.Parse(TextBox12.Text), 2)
        ' Continuing the example, a rate of 2.7 gives 30,000.00 * 2.7 / 100 = 810.00.
        TextBox13.Text = FormatNumber(Decimal.Parse(TextBox12.Text) * decSUITax / 100, 2)
        ' These labels are fixed text, not derived from the quarter. PrintReport draws them in the
        ' same column as TextBox10.
        TextBox14.Text = "Jan"
        TextBox15.Text = "Feb"
        TextBox16.Text = "Mar"
        TextBox17.Text = "Apr"
        TextBox18.Text = "May"
        ' The amount due repeats the computed tax.
        TextBox19.Text = TextBox13.Text

        '================|Number of Employees Subject to Suta for previous 3 months |==================
        Dim NoEmployee As Hashtable
        NoEmployee = New Hashtable()
        ' Keys 0 to 3 are seeded with 0, so each key read below has a value even if the retrieval
        ' leaves one untouched.
        For i As Integer = 0 To 3
            NoEmployee(i) = 0
        Next
        ' This call fills both grids and may update the four NoEmployee entries, which are read by
        ' key after it returns.
        Retrieve_KS_K_CNS_100_Infomation(C1FlexGrid1, C1FlexGrid2, NoEmployee, datQuarterStart, datQuarterEnd)

        '=========================================================
        Dim Row As Integer
        ' The row count combines both grids, which the formula treats as one list.
        Row = C1FlexGrid1.Rows.Count + C1FlexGrid2.Rows.Count
        If Row > 0 Then
            ' The total page count assumes 12 rows on page one and 22 on each later page. For
            ' example, 34 rows give 22 Mod 22 = 0, so 22/22+1 = 2 pages, and 35 rows give
            ' Int(23/22)+2 = 3 pages. With 5 rows, -7 Mod 22 is -7 and Int(-7/22) is -1, so the
            ' result is 1.
            TextBox32.Text = IIf(((Row - 12) Mod 22) = 0, (((Row - 12) / 22) + 1), Int((Row - 12) / 22) + 2)
            TextBox31.Text = "Yes"
        End If

        ' These screen totals come from NoEmployee. PrintReport does not draw them; it re-sums
        ' grid columns 5 and 6 instead.
        TextBox21.Text = FormatNumber(NoEmployee(0), 2)
        TextBox20.Text = FormatNumber(NoEmployee(1), 2)

        TextBox29.Text = FormatNumber(NoEmployee(2), 2)
        TextBox30.Text = FormatNumber(NoEmployee(3), 2)
    End Sub
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub
    Private Sub ActPrintOverlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrintOverlay.Click
        PrintReport(True)
    End Sub
    ''' <summary>
    ''' When blnPrintOverlay is True the form background image is skipped and only the values are
    ''' drawn. The overlay button uses this mode.
    ''' </summary>
    Private Sub PrintReport(Optional ByVal blnPrintOverlay As Boolean = False)
        Dim font As Font = New Font("Courier New", 12)

        ' Clear empties the document, so a repeated print does not append pages to the previous
        ' run.
        C1PictureBox1.Focus()
        C1PdfDocument1.Clear()
        Dim strFileName As String
        Dim strFullPath As String = Utility.g_strDatabasePath & Utility.g_strMyCompanyID & "\"
        ' The fixed file name is overwritten by each print and removed in the Finally block.
        strFileName = strFullPath & "KS_K_CNS_100.pdf"

        Dim xPos As Integer = 0
        Dim yPos As Integer = 0

        ' These factors scale screen pixels to PDF units. VRatio scales X and HRatio scales Y. For
        ' example, a control at X=500 prints at 362.
        Dim VRatio As Single = 0.724F
        Dim HRatio As Single = 0.712F

        Dim rc As System.Drawing.RectangleF = C1PdfDocument1.PageRectangle
        Dim format As StringFormat = New StringFormat()
        Dim ImageVersion2 As Image = Nothing

        Dim dblMonth1NoEmp As Decimal = 0
        Dim dblMonth2NoEmp As Decimal = 0

        Try

            ' A negative Y means TabPage1 is scrolled, which would shift every Location. Scrolling
            ' back to the top makes the Locations usable as page coordinates.
            If C1PictureBox1.Location.Y < 0 Then
                TabControl1.TabPages("TabPage1").AutoScrollPosition = New Point(0, 0)
            End If

            ' The background is drawn before any text, so the values sit on top of it.
            If blnPrintOverlay = False Then
                ImageVersion2 = My.Resources.KS_kcns100
                C1PdfDocument1.DrawImage(ImageVersion2, C1PdfDocument1.PageRectangle)
            End If

            'Company Name
            format.LineAlignment = StringAlignment.Center
            format.Alignment = StringAlignment.Near
            rc = New System.Drawing.RectangleF(xPos, yPos, 1000, 25)

            rc.X = xPos + (TextBox1.Location.X * VRatio)
            ' The first header row is raised by 5. The next four fields keep this rc.Y and change
            ' only rc.X, so they share the row.
            rc.Y = yPos + (TextBox1.Location.Y * HRatio) - 5
            C1PdfDocument1.DrawString(TextBox1.Text, font, Brushes.Black, rc, format)

            'Company Status Account Number
            rc.X = xPos + (TextBox2.Location.X * VRatio)
            C1PdfDocument1.DrawString(TextBox2.Text, font, Brushes.Black, rc, format)

            'Month Ending Date
            rc.X = xPos + (TextBox3.Location.X * VRatio)
            C1PdfDocument1.DrawString(TextBox3.Text, font, Brushes.Black, rc, format)

            'Reporting Quarter
            rc.X = xPos + (TextBox4.Location.X * VRatio)
            C1PdfDocument1.DrawString(TextBox4.Text, font, Brushes.Black, rc, format)

            'Year for Reporting Quarter
            rc.X = xPos + (TextBox5.Location.X * VRatio)
            C1PdfDocument1.DrawString(TextBox5.Text, font, Brushes.Black, rc, format)

            'Number of Employees
            rc.X = xPos + (TextBox6.Location.X * VRatio)
            rc.Y = yPos + (TextBox6.Location.Y * HRatio)
            C1PdfDocument1.DrawString(TextBox6.Text, font, Brushes.Black, rc, format)

            rc.X = xPos + (TextBox7.Location.X * VRatio)
            rc.Y = yPos + (TextBox7.Location.Y * HRatio)
            C1PdfDocument1.DrawString(TextBox7.Text, font, Brushes.Black, rc, format)

            rc.X = xPos + (TextBox8.Location.X * VRatio)
            C1PdfDocument1.DrawString(TextBox8.Text, font, Brushes.Black, rc, format)

            rc.X = xPos + (TextBox9.Location.X * VRatio)
            C1PdfDocument1.DrawString(TextBox9.Text, font, Brushes.Black, rc, format)

            'CheckBox
            'Employer has no employees during quarter being reported SB8_(5)
            If CheckBox1.Checked = True Then
                rc.Y = yPos + (CheckBox1.Location.Y * HRatio)
                rc.X = xPos + (CheckBox1.Location.X * VRatio)
                C1PdfDocument1.DrawString("X", font, Brushes.Black, rc, format)
            End If

            'Employer was purchased or sold this quarter-give names of past owners if possible SB8_(6),
            If CheckBox2.Checked = True Then
                rc.Y = yPos + (CheckBox2.Location.Y * HRatio)
                rc.X = xPos + (CheckBox2.Location.X * VRatio)
                C1PdfDocument1.DrawString("X", font, Brushes.Black, rc, format)
            End If

            'Employees
            If C1FlexGrid1.Rows.Count > 0 Then
                Dim iHeight As Integer = 0
                Dim iCount As Integer = 1
                ' Each grid row is drawn 18 units below the previous one, starting at TextBox27's
                ' row. Page one has no row limit.
                Dim iOffset As Integer = 18
                For i As Integer = 0 To C1FlexGrid1.Rows.Count - 1
                    rc = New System.Drawing.RectangleF(xPos, yPos, 1000, 25)
                    ' The alignment is reset to Near for every row because the amount columns
                    ' below switch the shared format to Far.
                    format.LineAlignment = StringAlignment.Center
                    format.Alignment = StringAlignment.Near

                    rc.Y = yPos + (TextBox27.Location.Y * HRatio) + iOffset * iHeight
                    ' The text columns sit at fixed offsets of 10, 165, 275 and 375 from
                    ' TextBox27's scaled X.
                    rc.X = xPos + (TextBox27.Location.X * VRatio) + 10
                    If IsNothing(C1FlexGrid1(i, 1)) = False Then
                        C1PdfDocument1.DrawString(C1FlexGrid1(i, 1).ToString, font, Brushes.Black, rc, format)
                    End If

                    rc.X = xPos + (TextBox27.Location.X * VRatio) + 165
                    If IsNothing(C1FlexGrid1(i, 2)) = False Then
                        C1PdfDocument1.DrawString(C1FlexGrid1(i, 2).ToString, font, Brushes.Black, rc, format)
                    End If

                    rc.X = xPos + (TextBox27.Location.X * VRatio) + 275
                    If IsNothing(C1FlexGrid1(i, 3)) = False Then
                        C1PdfDocument1.DrawString(C1FlexGrid1(i, 3).ToString, font, Brushes.Black, rc, format)
                    End If

                    rc.X = xPos + (TextBox27.Location.X * VRatio) + 375
                    If IsNothing(C1FlexGrid1(i, 4)) = False Then
                        C1PdfDocument1.DrawString(C1FlexGrid1(i, 4).ToString, font, Brushes.Black, rc, format)
                    End If

                    ' The amount columns are 145 wide and right-aligned, starting at the X of
                    ' TextBox21 and TextBox20, so they line up with the totals drawn there.
                    rc = New System.Drawing.RectangleF(xPos, yPos, 145, 25)
                    format.Alignment = StringAlignment.Far
                    rc.Y = yPos + (TextBox27.Location.Y * HRatio) + iOffset * iHeight
                    rc.X = xPos + (TextBox21.Location.X * VRatio)
                    If IsNothing(C1FlexGrid1(i, 5)) = False Then
                        ' The "$" sign is stripped from the cell text before drawing.
                        C1PdfDocument1.DrawString(C1FlexGrid1(i, 5).ToString.Replace("$", ""), font, Brushes.Black, rc, format)
                    End If

                    rc.X = xPos + (TextBox20.Location.X * VRatio)
                    If IsNothing(C1FlexGrid1(i, 6)) = False Then
                        C1PdfDocument1.DrawString(C1FlexGrid1(i, 6).ToString.Replace("$", ""), font, Brushes.Black, rc, format)
                    End If
                    ' Columns 5 and 6 are summed as each row is drawn. These sums, not the
                    ' NoEmployee values on screen, are printed as the page-one totals.
                    dblMonth1NoEmp += C1FlexGrid1(i, 5)
                    dblMonth2NoEmp += C1FlexGrid1(i, 6)


                    iHeight += 1
                Next
            End If

            '********************************************
            rc = New System.Drawing.RectangleF(xPos, yPos, 145, 25)

            format.Alignment = StringAlignment.Far
            ' The totals reuse the 145-wide right-aligned box, so their right edge matches the
            ' rows above.
            rc.X = xPos + (TextBox21.Location.X * VRatio)
            rc.Y = yPos + (TextBox21.Location.Y * HRatio)
            C1PdfDocument1.DrawString(FormatNumber(dblMonth1NoEmp, 2), font, Brushes.Black, rc, format)
            rc.X = xPos + (TextBox20.Location.X * VRatio)
            C1PdfDocument1.DrawString(FormatNumber(dblMonth2NoEmp, 2), font, Brushes.Black, rc, format)


            ' TextBox11 to TextBox19 keep this X and change only Y. All of them print in the
            ' TextBox10 column, including the fixed month labels.
            rc.X = xPos + (TextBox10.Location.X * VRatio)
            rc.Y = yPos + (TextBox10.Location.Y * HRatio)
            C1PdfDocument1.DrawString(TextBox10.Text, font, Brushes.Black, rc, format)

            rc.Y = yPos + (TextBox11.Location.Y * HRatio)
            C1PdfDocument1.DrawString(TextBox11.Text, font, Brushes.Black, rc, format)

            rc.Y = yPos + (TextBox12.Location.Y * HRatio)
            C1PdfDocument1.DrawString(TextBox12.Text, font, Brushes.Black, rc, format)

            rc.Y = yPos + (TextBox13.Location.Y * HRatio)
            C1PdfDocument1.DrawString(TextBox13.Text, font, Brushes.Black, rc, format)


            rc.Y = yPos + (TextBox14.Location.Y * HRatio)
            C1PdfDocument1.DrawString(TextBox14.Text, font, Brushes.Black, rc, format)
            rc.Y = yPos + (TextBox15.Location.Y * HRatio)
            C1PdfDocument1.DrawString(TextBox15.Text, font, Brushes.Black, rc, format)
            rc.Y = yPos + (TextBox16.Location.Y * HRatio)
            C1PdfDocument1.DrawString(TextBox16.Text, font, Brushes.Black, rc, format)
            rc.Y = yPos + (TextBox17.Location.Y * HRatio)
            C1PdfDocument1.DrawString(TextBox17.Text, font, Brushes.Black, rc, format)
            rc.Y = yPos + (TextBox18.Location.Y * HRatio)
            C1PdfDocument1.DrawString(TextBox18.Text, font, Brushes.Black, rc, format)
            rc.Y = yPos + (TextBox19.Location.Y * HRatio)
            C1PdfDocument1.DrawString(TextBox19.Text, font, Brushes.Black, rc, format)

            ' Continuation pages exist only when the second grid has rows. Otherwise the PDF has a
            ' single page.
            If C1FlexGrid2.Rows.Count > 0 Then

                ' The continuation pages are numbered from 2.
                Dim iPageCount As Integer = 2
                '=========================================================================================================
                'Page 2
                '=========================================================================================================
                C1PdfDocument1.NewPage()
                ' Controls on a scrolled Panel2 report Locations shifted up by the scroll amount.
                ' Adding it back through yPos, scaled like the Locations, keeps this and every later
                ' page aligned.
                If C1PictureBox2.Location.Y < 0 Then
                    yPos = -1 * C1PictureBox2.Location.Y * HRatio
                End If

                If blnPrintOverlay = False Then
                    ' ImageVersion2 keeps this background, so every later continuation page reuses
                    ' the same image.
                    ImageVersion2 = My.Resources.KS_kcns101
                    C1PdfDocument1.DrawImage(ImageVersion2, C1PdfDocument1.PageRectangle)
                End If

                format.LineAlignment = StringAlignment.Center
                format.Alignment = StringAlignment.Near
                rc = New System.Drawing.RectangleF(xPos, yPos, 1000, 25)


                rc.Y = yPos + (TextBox31.Location.Y * HRatio)
                rc.X = xPos + (TextBox31.Location.X * VRatio)
                ' The current page number is drawn at TextBox31's position, even though TextBox31
                ' holds "Yes" on screen. TextBox32 supplies the total page count beside it.
                C1PdfDocument1.DrawString(iPageCount.ToString, font, Brushes.Black, rc, format)

                rc.X = xPos + (TextBox32.Location.X * VRatio)
                C1PdfDocument1.DrawString(TextBox32.Text, font, Brushes.Black, rc, format)

                rc.X = xPos + (TextBox26.Location.X * VRatio)
                rc.Y = yPos + (TextBox26.Location.Y * HRatio)
                C1PdfDocument1.DrawString(TextBox26.Text, font, Brushes.Black, rc, format)

                rc.X = xPos + (TextBox25.Location.X * VRatio)
                C1PdfDocument1.DrawString(TextBox25.Text, font, Brushes.Black, rc, format)

                rc.X = xPos + (TextBox24.Location.X * VRatio)
                C1PdfDocument1.DrawString(TextBox24.Text, font, Brushes.Black, rc, format)

                rc.X = xPos + (TextBox23.Location.X * VRatio)
                C1PdfDocument1.DrawString(TextBox23.Text, font, Brushes.Black, rc, format)

                rc.X = xPos + (TextBox22.Location.X * VRatio)
                C1PdfDocument1.DrawString(TextBox22.Text, font, Brushes.Black, rc, format)

                Dim iHeight As Integer = 0
                Dim iOffset As Integer = 18
                ' The sums restart here, so the totals on continuation pages cover only their own
                ' page's rows.
                dblMonth1NoEmp = 0
                dblMonth2NoEmp = 0
                For j As Integer = 0 To C1FlexGrid2.Rows.Count - 1
                    ' After 22 rows the page is full. It receives its own totals, then a new page
                    ' is started with the background and header repeated. For example, 30 rows
                    ' fill page 2 with 22 rows and page 3 with 8.
                    If iHeight = 22 Then
                        rc = New System.Drawing.RectangleF(xPos, yPos, 140, 25)
                        format.Alignment = StringAlignment.Far
                        rc.X = xPos + (TextBox29.Location.X * VRatio)
                        rc.Y = yPos + (TextBox29.Location.Y * HRatio)
                        C1PdfDocument1.DrawString(FormatNumber(dblMonth1NoEmp, 2), font, Brushes.Black, rc, format)
                        rc.X = xPos + (TextBox30.Location.X * VRatio)
                        C1PdfDocument1.DrawString(FormatNumber(dblMonth2NoEmp, 2), font, Brushes.Black, rc, format)
                        iPageCount += 1
                        C1PdfDocument1.NewPage()

                        If blnPrintOverlay = False Then
                            ' ImageVersion2 is Nothing in overlay mode, but this line runs only
                            ' when blnPrintOverlay is False.
                            C1PdfDocument1.DrawImage(ImageVersion2, C1PdfDocument1.PageRectangle)
                        End If

                        format.LineAlignment = StringAlignment.Center
                        format.Alignment = StringAlignment.Near
                        rc = New System.Drawing.RectangleF(xPos, yPos, 1000, 25)


                        rc.Y = yPos + (TextBox31.Location.Y * HRatio)
                        rc.X = xPos + (TextBox31.Location.X * VRatio)
                        C1PdfDocument1.DrawString(iPageCount.ToString, font, Brushes.Black, rc, format)

                        rc.X = xPos + (TextBox32.Location.X * VRatio)
                        C1PdfDocument1.DrawString(TextBox32.Text, font, Brushes.Black, rc, format)

                        rc.X = xPos + (TextBox26.Location.X * VRatio)
                        rc.Y = yPos + (TextBox26.Location.Y * HRatio)
                        C1PdfDocument1.DrawString(TextBox26.Text, font, Brushes.Black, rc, format)

                        rc.X = xPos + (TextBox25.Location.X * VRatio)
                        C1PdfDocument1.DrawString(TextBox25.Text, font, Brushes.Black, rc, format)

                        rc.X = xPos + (TextBox24.Location.X * VRatio)
                        C1PdfDocument1.DrawString(TextBox24.Text, font, Brushes.Black, rc, format)

                        rc.X = xPos + (TextBox23.Location.X * VRatio)
                        C1PdfDocument1.DrawString(TextBox23.Text, font, Brushes.Black, rc, format)

                        rc.X = xPos + (TextBox22.Location.X * VRatio)
                        C1PdfDocument1.DrawString(TextBox22.Text, font, Brushes.Black, rc, format)
                        dblMonth1NoEmp = 0
                        dblMonth2NoEmp = 0
                        ' Resetting iHeight returns the next row to the first line position under
                        ' TextBox28.
                        iHeight = 0
                    End If
                    rc = New System.Drawing.RectangleF(xPos, yPos, 1000, 25)
                    format.LineAlignment = StringAlignment.Center
                    format.Alignment = StringAlignment.Near

                    ' Rows start at TextBox28's row and use the same column offsets as page one.
                    rc.Y = yPos + (TextBox28.Location.Y * HRatio) + iOffset * iHeight
                    rc.X = xPos + (TextBox28.Location.X * VRatio) + 10
                    If IsNothing(C1FlexGrid2(j, 1)) = False Then
                        C1PdfDocument1.DrawString(C1FlexGrid2(j, 1).ToString, font, Brushes.Black, rc, format)
                    End If

                    rc.X = xPos + (TextBox28.Location.X * VRatio) + 165
                    If IsNothing(C1FlexGrid2(j, 2)) = False Then
                        C1PdfDocument1.DrawString(C1FlexGrid2(j, 2).ToString, font, Brushes.Black, rc, format)
                    End If

                    rc.X = xPos + (TextBox28.Location.X * VRatio) + 275
                    If IsNothing(C1FlexGrid2(j, 3)) = False Then
                        C1PdfDocument1.DrawString(C1FlexGrid2(j, 3).ToString, font, Brushes.Black, rc, format)
                    End If

                    rc.X = xPos + (TextBox28.Location.X * VRatio) + 375
                    If IsNothing(C1FlexGrid2(j, 4)) = False Then
                        C1PdfDocument1.DrawString(C1FlexGrid2(j, 4).ToString, font, Brushes.Black, rc, format)
                    End If

                    ' The amount boxes on continuation pages are 140 wide, not 145, right-aligned
                    ' at the X of TextBox29 and TextBox30.
                    rc = New System.Drawing.RectangleF(xPos, yPos, 140, 25)
                    format.Alignment = StringAlignment.Far
                    rc.Y = yPos + (TextBox28.Location.Y * HRatio) + iOffset * iHeight
                    rc.X = xPos + (TextBox29.Location.X * VRatio)
                    If IsNothing(C1FlexGrid2(j, 5)) = False Then
                        C1PdfDocument1.DrawString(C1FlexGrid2(j, 5).ToString.Replace("$", ""), font, Brushes.Black, rc, format)
                    End If

                    rc.X = xPos + (TextBox30.Location.X * VRatio)
                    If IsNothing(C1FlexGrid2(j, 6)) = False Then
                        C1PdfDocument1.DrawString(C1FlexGrid2(j, 6).ToString.Replace("$", ""), font, Brushes.Black, rc, format)
                    End If

                    ' Columns 5 and 6 are added after drawing. The page-full check above writes
                    ' these per-page sums before they are cleared.
                    dblMonth1NoEmp += C1FlexGrid2(j, 5)
                    dblMonth2NoEmp += C1FlexGrid2(j, 6)

                    iHeight += 1
                Next

                ' The last continuation page never reaches 22 rows inside the loop, so its totals
                ' are written here.
                rc = New System.Drawing.RectangleF(xPos, yPos, 140, 25)
                format.Alignment = StringAlignment.Far
                rc.X = xPos + (TextBox29.Location.X * VRatio)
                rc.Y = yPos + (TextBox29.Location.Y * HRatio)
                C1PdfDocument1.DrawString(FormatNumber(dblMonth1NoEmp, 2), font, Brushes.Black, rc, format)
                rc.X = xPos + (TextBox30.Location.X * VRatio)
                C1PdfDocument1.DrawString(FormatNumber(dblMonth2NoEmp, 2), font, Brushes.Black, rc, format)
            End If

            C1PdfDocument1.Save(strFileName)
            ' The Finally block runs only after this call returns, so the file is still on disk
            ' while the call uses it.
            Module_Main.StartAndWaitProcess(strFileName)
            Return
        Catch exp As Exception
            ' Any drawing, saving or launch error ends up here. The Finally block still runs, so a
            ' partly written file is also removed.
            MsgBox("The following error occured while exporting to PDF." & vbNewLine & exp.Message, MsgBoxStyle.Exclamation, Module_MSG.g_MSGText)
            Return

        Finally
            ' The generated PDF is deleted whether the export succeeded or failed. No copy stays
            ' in the company folder.
            If System.IO.File.Exists(strFileName) = True Then
                My.Computer.FileSystem.DeleteFile(strFileName)
            End If
        End Try
    End Sub
End Class
