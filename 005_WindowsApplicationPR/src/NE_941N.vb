' Fills a quarterly state tax form screen for the selected state, year and quarter, then prints it
' as a PDF drawn over a picture of the paper form. On load, RetrieveInfomation works out the
' quarter's dates from g_Year and g_Quarter, copies company details into two matching blocks of
' text boxes, and fills the amount lines from helper queries. PrintReport then reads each
' control's text and on-screen position and scales that position onto the PDF page. It saves the
' file, passes it to StartAndWaitProcess and deletes it afterwards. The form's controls are the
' only state the two steps share.
Imports System.Math
Friend Class NE_941N
    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    Private Sub NE_941N_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        ' RETRIEVE INFOMATION
        RetrieveInfomation()
    End Sub
    Private Sub RetrieveInfomation()
        ' Purpose: Retrieve infomation and put it into controls

        Dim strState As String = g_strState
        Dim lngYear As String = CStr(g_Year)
        Dim lngQuarter As String = g_Quarter

        ' (I) START AND END DATE
        Dim StartDate As Date = New Date(CInt(Val(lngYear)), CInt(3 * Val(lngQuarter) - 2), 1)
        ' Takes the first day of the quarter's last month, adds one month and steps back a day, so
        ' quarter 2 ends on day 30 of month 6.
        Dim EndDate As Date = New Date(StartDate.Year, StartDate.Month + 2, 1).AddMonths(1).AddDays(-1)

        ' 31th
        Dim LastDate As Date = New Date(StartDate.Year, StartDate.Month + 2, 1).AddMonths(2).AddDays(-1)
        ' LastDate is the last day of the month after the quarter, so quarter 4 of year Y gives a
        ' date in year Y+1. The format string has literal 01 and 31, so only LastDate's year
        ' reaches the text box.
        TextBox11.Text = Format(LastDate, "01/31/yyyy")

        ' (II) RETRIEVE INFORMATION
        ' COMPANY INFORMATION
        Dim mySqlTH1 As Hashtable = New Hashtable
        ' RetrieveCompanyInfomation fills the hashtable, and integer keys 1 and 3 to 7 are read
        ' from it; key 2 is not used here.
        RetrieveCompanyInfomation(mySqlTH1)
        TextBox1.Text = mySqlTH1(1)           ' SWTNO
        TextBox2.Text = mySqlTH1(3)           ' fein
        TextBox3.Text = mySqlTH1(4)           ' NAME
        TextBox4.Text = mySqlTH1(5) & ", " & mySqlTH1(6) & ", " & mySqlTH1(7)       ' ADDRESS + CITY + STATE + ZIP

        ' REVISED: COMPANY INFORMATION ==> BRANCH INFORMATION FOR C1INPUT CONTROL
        TextBox5.Text = TextBox1.Text           ' SWTNO
        ' The branch block is copied from the company block after that block is filled, so editing
        ' the company boxes later does not update it.
        TextBox6.Text = TextBox2.Text           ' fein
        TextBox7.Text = TextBox3.Text           ' NAME
        TextBox8.Text = TextBox4.Text           ' ADDRESS + CITY + STATE + ZIP

        ' SWT ID for State
        TextBox9.Text = GetStateID(strState, PR_StateIDType._SWTID)

        ' QUARTER
        Select Case g_Quarter
            ' Any other quarter value leaves TextBox10 as it was.
            Case 1 : TextBox10.Text = "MARCH 31, " + lngYear
            Case 2 : TextBox10.Text = "JUNE 30, " + lngYear
            Case 3 : TextBox10.Text = "SEPTEMBER 30, " + lngYear
            Case 4 : TextBox10.Text = "DECEMBER 31, " + lngYear
        End Select

        Dim curNotCom As Decimal = 0
        curNotCom = GetStateTotalSubjectWagesSWTPaid(StartDate, EndDate, strState)

        ' 8a
        TextBox12.Text = FormatNumber(FormatNumber(curNotCom, 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

        ' 8b
        curNotCom = GetStateDeductionAmountExept1099ForAllEmployees(StartDate, EndDate, strState, PR_DeductionDefault._StateWT)
        TextBox13.Text = FormatNumber(curNotCom, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

        ' 8c
        TextBox15.Text = TextBox13.Text

        ' 8d
        TextBox17.Text = TextBox13.Text

        ' 8e
        TextBox20.Text = TextBox13.Text

        ' 8f
        TextBox24.Text = TextBox13.Text

    End Sub
    Private Sub ActPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub
    Private Sub PrintReport()
        ' purpose: print pdf reported
        Dim fontD As New Font("Arial", 11)
        Dim fontR As New Font("Arial", 9)
        Dim fileName As String
        ' Clearing first keeps a second Print click from drawing on top of the previous page.
        C1PdfDocument1.Clear()

        ' The temporary PDF is named after the company ID inside the database folder, so each
        ' company gets its own file name.
        fileName = g_strDatabasePath & g_strMyCompanyID & "-"
        fileName = fileName & "Tmp_941N.pdf"
        Dim curX As Integer = 0
        Dim curY As Integer = 0
        ' Control positions on screen are multiplied by these ratios to reach PDF coordinates. For
        ' example, a box at (400, 200) is drawn at (290, 143).
        Dim curXRatio As Single = 0.725
        Dim curYRatio As Single = 0.715

        Dim rcText As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat()
        Dim imgTmp As Image = Nothing

        Try
            ' Positions are read from control locations below, so the panel is scrolled back to
            ' the top first when the picture has been scrolled up.
            If C1PictureBox1.Bounds.Location.Y < 0 Then SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)

            imgTmp = My.Resources.NE_941N
            ' The form image fills the whole page, and every string drawn afterwards lands on top
            ' of it.
            C1PdfDocument1.DrawImage(imgTmp, C1PdfDocument1.PageRectangle)

            ' X is ABS
            ' Y is ope    
            ' (I) BRANCH

            ' text alignment
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' Header fields get a wide 25-unit-high box, left-aligned and centred vertically, so
            ' text starts at the control's scaled left edge.
            rcText = New RectangleF(curX, curY, 1000, 25)
            rcText.X = curX + TextBox9.Location.X * curXRatio
            rcText.Y = curY + TextBox9.Location.Y * curYRatio

            ' SWT ID for State
            C1PdfDocument1.DrawString(TextBox9.Text, fontD, Brushes.Black, rcText, sf)

            ' DATE FOR BRANCH
            rcText.X = curX + TextBox10.Location.X * curXRatio
            ' The date shares TextBox9's Y and changes only X, so it prints on the same row.
            C1PdfDocument1.DrawString(TextBox10.Text, fontD, Brushes.Black, rcText, sf)

            ' PAYOUT LAST DATE
            rcText.X = curX + TextBox11.Location.X * curXRatio
            C1PdfDocument1.DrawString(TextBox11.Text, fontD, Brushes.Black, rcText, sf)

            ' (II) EMPLOYER

            ' X is ABS
            ' Y is ope
            rcText.Y = curY + TextBox1.Location.Y * curYRatio

            ' X is set once for the employer column, and the next three fields change only Y, so
            ' they stack under TextBox1's X.
            rcText.X = curX + TextBox1.Location.X * curXRatio
            C1PdfDocument1.DrawString(TextBox1.Text, fontD, Brushes.Black, rcText, sf)

            rcText.Y = curY + TextBox2.Location.Y * curYRatio
            C1PdfDocument1.DrawString(TextBox2.Text, fontD, Brushes.Black, rcText, sf)


            rcText.Y = curY + TextBox3.Location.Y * curYRatio
            C1PdfDocument1.DrawString(TextBox3.Text, fontD, Brushes.Black, rcText, sf)

            rcText.Y = curY + TextBox4.Location.Y * curYRatio
            C1PdfDocument1.DrawString(TextBox4.Text, fontD, Brushes.Black, rcText, sf)

            rcText.Y = curY + TextBox5.Location.Y * curYRatio

            ' The branch column gets its own X, and its four fields again change only Y.
            rcText.X = curX + TextBox5.Location.X * curXRatio
            C1PdfDocument1.DrawString(TextBox5.Text, fontD, Brushes.Black, rcText, sf)

            rcText.Y = curY + TextBox6.Location.Y * curYRatio
            C1PdfDocument1.DrawString(TextBox6.Text, fontD, Brushes.Black, rcText, sf)


            rcText.Y = curY + TextBox7.Location.Y * curYRatio
            C1PdfDocument1.DrawString(TextBox7.Text, fontD, Brushes.Black, rcText, sf)

            rcText.Y = curY + TextBox8.Location.Y * curYRatio
            C1PdfDocument1.DrawString(TextBox8.Text, fontD, Brushes.Black, rcText, sf)

            ' (I) IF CHECKBOX 1 IS CHECKED
            If CheckBox1.Checked Then
                ' The mark is shifted right by 5 units, and this first box is also raised by 5
                ' units, unlike the second box.
                rcText.X = curX + CheckBox1.Location.X * curXRatio + 5
                rcText.Y = curY + CheckBox1.Location.Y * curYRatio - 5
                C1PdfDocument1.DrawString("   X", fontD, Brushes.Black, rcText, sf)
            End If
            ' (II) IF CHECKBOX 2 IS CHECKED
            If CheckBox2.Checked Then
                rcText.X = curX + CheckBox2.Location.X * curXRatio + 5
                rcText.Y = curY + CheckBox2.Location.Y * curYRatio
                C1PdfDocument1.DrawString("   X", fontD, Brushes.Black, rcText, sf)
            End If

            ' (II) VALUE
            rcText = New RectangleF(curX, curY, 105, 25)
            ' Amount fields use a 105-unit box with right alignment, so the digits end at the
            ' scaled X plus 105.
            sf.Alignment = StringAlignment.Far
            rcText.X = curX + TextBox12.Location.X * curXRatio
            rcText.Y = curY + TextBox12.Location.Y * curYRatio
            C1PdfDocument1.DrawString(TextBox12.Text, fontD, Brushes.Black, rcText, sf)

            rcText.Y = curY + TextBox13.Location.Y * curYRatio
            C1PdfDocument1.DrawString(TextBox13.Text, fontD, Brushes.Black, rcText, sf)

            ' TextBox14, 16, 18, 19, 21, 22 and 23 are not set by RetrieveInfomation, so they
            ' print whatever they hold when Print is clicked.
            rcText.Y = curY + TextBox14.Location.Y * curYRatio
            C1PdfDocument1.DrawString(TextBox14.Text, fontD, Brushes.Black, rcText, sf)


            rcText.Y = curY + TextBox15.Location.Y * curYRatio
            C1PdfDocument1.DrawString(TextBox15.Text, fontD, Brushes.Black, rcText, sf)

            rcText.Y = curY + TextBox16.Location.Y * curYRatio
            C1PdfDocument1.DrawString(TextBox16.Text, fontD, Brushes.Black, rcText, sf)

            rcText.Y = curY + TextBox17.Location.Y * curYRatio
            C1PdfDocument1.DrawString(TextBox17.Text, fontD, Brushes.Black, rcText, sf)

            ' TextBox18 starts a new column, and TextBox19 below it reuses the same X.
            rcText.X = curX + TextBox18.Location.X * curXRatio
            rcText.Y = curY + TextBox18.Location.Y * curYRatio
            C1PdfDocument1.DrawString(TextBox18.Text, fontD, Brushes.Black, rcText, sf)


            rcText.Y = curY + TextBox19.Location.Y * curYRatio
            C1PdfDocument1.DrawString(TextBox19.Text, fontD, Brushes.Black, rcText, sf)

            rcText.X = curX + TextBox20.Location.X * curXRatio
            rcText.Y = curY + TextBox20.Location.Y * curYRatio
            C1PdfDocument1.DrawString(TextBox20.Text, fontD, Brushes.Black, rcText, sf)

            rcText.Y = curY + TextBox21.Location.Y * curYRatio
            C1PdfDocument1.DrawString(TextBox21.Text, fontD, Brushes.Black, rcText, sf)

            rcText.Y = curY + TextBox22.Location.Y * curYRatio
            C1PdfDocument1.DrawString(TextBox22.Text, fontD, Brushes.Black, rcText, sf)

            rcText.Y = curY + TextBox23.Location.Y * curYRatio
            C1PdfDocument1.DrawString(TextBox23.Text, fontD, Brushes.Black, rcText, sf)

            rcText.Y = curY + TextBox24.Location.Y * curYRatio
            C1PdfDocument1.DrawString(TextBox24.Text, fontD, Brushes.Black, rcText, sf)

            ' The PDF has to exist on disk before StartAndWaitProcess receives its path.
            C1PdfDocument1.Save(fileName)

            StartAndWaitProcess(fileName)

        Catch ex As Exception
            ' Any failure while drawing, saving or starting the process ends up here, and the
            ' Finally block still runs.
            MsgBox("There is an error when printing a direct deposit report." & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
        Finally
            If imgTmp IsNot Nothing Then imgTmp.Dispose()
            ' The file is deleted once StartAndWaitProcess returns or a step fails, so the PDF
            ' lasts only for that call.
            If IO.File.Exists(fileName) Then
                My.Computer.FileSystem.DeleteFile(fileName)
            End If
        End Try
    End Sub

End Class
