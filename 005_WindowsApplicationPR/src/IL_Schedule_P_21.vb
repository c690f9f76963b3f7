''' <summary>
''' Shows a schedule form whose background image is picked by g_Year, filled with company details,
''' the year-quarter and a grid of rows for that quarter's date range. Printing builds a PDF from
''' the same image and overlays the text boxes and grid values. Each position is scaled from the
''' on-screen location of a matching text box. A new page starts every 34 detail rows. The PDF is
''' written to a per-company path, passed to StartAndWaitProcess and then deleted. Print reads the
''' text boxes and grid that Load fills, so Load has to run first.
''' </summary>
Friend Class IL_Schedule_P_21
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub IL_Schedule_P_21_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle


        ' Any year other than 2021 to 2023 sets no image, so whatever background the designer gave
        ' stays in place.
        Select Case g_Year
            Case 2023
                Me.C1PictureBox1.BackgroundImage = My.Resources.IL_Schedule_P_23
            Case 2022
                Me.C1PictureBox1.BackgroundImage = My.Resources.IL_Schedule_P_22
            Case 2021
                Me.C1PictureBox1.BackgroundImage = My.Resources.IL_Schedule_P_21
            Case Else

        End Select

        Call RetrieveInfomation()
    End Sub
    Private Sub RetrieveInfomation()

        Dim strYear As String = g_Year
        Dim strQuarter As String = g_Quarter
        Dim dtReportBegin As Date
        ' The quarter's first month is 3*Q-2, so Q1 gives January and Q3 gives July (3*3-2=7).
        dtReportBegin = New DateTime(Val(strYear), 3 * Val(strQuarter) - 2, 1)

        ' The first day of the quarter's third month plus one month minus one day gives the
        ' quarter's last day without handling month lengths. For Q3 2022: Sept 1 becomes Oct 1,
        ' then Sept 30.
        Dim dtmEndDate As New DateTime(dtReportBegin.Year, dtReportBegin.Month + 2, 1)
        Dim dtReportEnd As Date = dtmEndDate.AddMonths(1).AddDays(-1)


        Dim htCompany As New Hashtable
        Call RetrieveCompanyInfomation(htCompany)
        ' Hashtable key 1 goes to TextBox1 and key 0 to TextBox2. Print draws these boxes in the
        ' same order.
        Me.TextBox1.Text = htCompany.Item(1)
        Me.TextBox2.Text = htCompany.Item(0)
        Me.TextBox3.Text = strYear + " - " + strQuarter

        ' The grid is filled for the inclusive quarter range, and the trailing 0 is passed through
        ' as it stands.
        Call IL_Schedule_P_Information(Me.C1FlexGrid1, dtReportBegin, dtReportEnd, 0)

    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Call PrintReport()
    End Sub
    Private Sub PrintReport()
        Dim myFont As New System.Drawing.Font("ו", 11)

        Me.C1PictureBox1.Focus()
        Me.C1PdfDocument1.Clear()

        Dim outFilePDF As String
        ' The PDF sits in the company's folder under a fixed name. The Finally block removes it,
        ' so it only exists while the viewer step runs.
        Dim strAppPath As String = g_strDatabasePath + g_strMyCompanyID
        Dim strFileName As String = "\CAPTURE.pdf"
        outFilePDF = strAppPath + strFileName

        Dim LeftMargin As Integer = 0
        Dim TopMargin As Integer = 0
        ' These factors map control pixel positions onto PDF page coordinates. For example, a box
        ' at X=200 is drawn at 200*0.725=145.
        Dim WidthEachBox As Single = 0.725
        Dim HeightEachBox As Single = 0.71

        Dim rectLayout As RectangleF = Me.C1PdfDocument1.PageRectangle
        Dim sfFormat As New StringFormat

        Try
            ' A scrolled panel reports negative control locations. Scrolling back to the origin
            ' makes every Location read below match the unscrolled layout.
            If Me.C1PictureBox1.Bounds.Location.Y < 0 Then
                Me.SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If


            Dim NewimgPDF As Image = Nothing
            Select Case g_Year
                Case 2023
                    NewimgPDF = My.Resources.IL_Schedule_P_23
                Case 2022
                    NewimgPDF = My.Resources.IL_Schedule_P_22
                Case 2021
                    NewimgPDF = My.Resources.IL_Schedule_P_21
                Case Else
            End Select

            ' The image fills the whole page rectangle, so the scaled overlay positions line up
            ' with the form printed on it.
            Me.C1PdfDocument1.DrawImage(NewimgPDF, Me.C1PdfDocument1.PageRectangle)

            'Layout
            sfFormat.LineAlignment = StringAlignment.Center
            sfFormat.Alignment = StringAlignment.Near
            rectLayout = New RectangleF(LeftMargin, TopMargin, 1000, 25)

            rectLayout.Y = TopMargin + (Me.TextBox3.Location.Y * HeightEachBox)
            rectLayout.X = LeftMargin + (Me.TextBox3.Location.X * WidthEachBox)
            Me.C1PdfDocument1.DrawString(Me.TextBox3.Text, myFont, System.Drawing.Brushes.Black, rectLayout, sfFormat)

            rectLayout.Y = TopMargin + (Me.TextBox1.Location.Y * HeightEachBox)
            rectLayout.X = LeftMargin + (Me.TextBox1.Location.X * WidthEachBox)
            Me.C1PdfDocument1.DrawString(Me.TextBox1.Text, myFont, System.Drawing.Brushes.Black, rectLayout, sfFormat)

            ' TextBox2 keeps TextBox1's Y, so both company values print on the same line.
            rectLayout.X = LeftMargin + (Me.TextBox2.Location.X * WidthEachBox)
            Me.C1PdfDocument1.DrawString(Me.TextBox2.Text, myFont, System.Drawing.Brushes.Black, rectLayout, sfFormat)


            Dim intPrintItems As Integer = 0
            Dim OffsetDown As Integer = 16
            Dim intHeightAdjust As Single = 0.0
            For iCounter As Integer = 0 To C1FlexGrid1.Rows.Count - 1
                ' After 34 rows a new page gets the background and header again, and the row
                ' counter resets. Each row's Y is TextBox4's scaled Y plus 16 per row, so the 34th
                ' row on a page sits 528 units below the first.
                If intPrintItems = 34 Then
                    Me.C1PdfDocument1.NewPage()
                    Me.C1PdfDocument1.DrawImage(NewimgPDF, Me.C1PdfDocument1.PageRectangle)

                    'Layout
                    rectLayout = New RectangleF(LeftMargin, TopMargin, 1000, 25)
                    sfFormat.LineAlignment = StringAlignment.Center
                    sfFormat.Alignment = StringAlignment.Near

                    rectLayout.Y = TopMargin + (Me.TextBox3.Location.Y * HeightEachBox)
                    rectLayout.X = LeftMargin + (Me.TextBox3.Location.X * WidthEachBox)
                    Me.C1PdfDocument1.DrawString(Me.TextBox3.Text, myFont, System.Drawing.Brushes.Black, rectLayout, sfFormat)

                    rectLayout.Y = TopMargin + (Me.TextBox1.Location.Y * HeightEachBox)
                    rectLayout.X = LeftMargin + (Me.TextBox1.Location.X * WidthEachBox)
                    Me.C1PdfDocument1.DrawString(Me.TextBox1.Text, myFont, System.Drawing.Brushes.Black, rectLayout, sfFormat)

                    rectLayout.X = LeftMargin + (Me.TextBox2.Location.X * WidthEachBox)
                    Me.C1PdfDocument1.DrawString(Me.TextBox2.Text, myFont, System.Drawing.Brushes.Black, rectLayout, sfFormat)

                    intPrintItems = 0
                    intHeightAdjust = 0.0
                End If


                'Details
                rectLayout = New RectangleF(LeftMargin, TopMargin, 1000, 25)
                sfFormat.LineAlignment = StringAlignment.Center
                sfFormat.Alignment = StringAlignment.Near
                rectLayout.Y = TopMargin + (Me.TextBox4.Location.Y * HeightEachBox) + (OffsetDown * intPrintItems)
                rectLayout.X = LeftMargin + (Me.TextBox4.Location.X * WidthEachBox)
                Me.C1PdfDocument1.DrawString(Me.C1FlexGrid1(iCounter, 1).ToString, myFont, System.Drawing.Brushes.Black, rectLayout, sfFormat)

                rectLayout.X = LeftMargin + (Me.TextBox5.Location.X * WidthEachBox)
                ' The literal "(PL-497)" is removed from the column 2 text before drawing.
                Me.C1PdfDocument1.DrawString(Convert.ToString(Me.C1FlexGrid1(iCounter, 2)).Replace("(PL-497)", ""), myFont, System.Drawing.Brushes.Black, rectLayout, sfFormat)


                ' Amounts go in a 90-wide right-aligned box so the digits line up at its right
                ' edge. FormatNumber gives two decimals, and any "$" is stripped.
                rectLayout = New RectangleF(LeftMargin, TopMargin, 90, 25)
                sfFormat.Alignment = StringAlignment.Far
                rectLayout.Y = TopMargin + (Me.TextBox6.Location.Y * HeightEachBox) + (OffsetDown * intPrintItems)
                rectLayout.X = LeftMargin + (Me.TextBox6.Location.X * WidthEachBox)
                Me.C1PdfDocument1.DrawString(FormatNumber(Me.C1FlexGrid1(iCounter, 3), 2).ToString.Replace("$", ""), myFont, System.Drawing.Brushes.Black, rectLayout, sfFormat)

                rectLayout.X = LeftMargin + (Me.TextBox7.Location.X * WidthEachBox)
                Me.C1PdfDocument1.DrawString(FormatNumber(Me.C1FlexGrid1(iCounter, 4), 2).ToString.Replace("$", ""), myFont, System.Drawing.Brushes.Black, rectLayout, sfFormat)

                intPrintItems += 1

            Next

            ' The file must be saved before StartAndWaitProcess opens it, because Finally deletes
            ' it as soon as that call returns.
            Me.C1PdfDocument1.Save(outFilePDF)

            'Start and Wait Process Form 
            StartAndWaitProcess(outFilePDF)


        Catch ex As Exception
            ' Errors are only shown to the user. Cleanup still runs in Finally.
            MsgBox("Error with Print." & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally

            ' outFilePDF is assigned before the Try, so this check always has a path even when
            ' drawing failed.
            If System.IO.File.Exists(outFilePDF) = True Then
                My.Computer.FileSystem.DeleteFile(outFilePDF)
            End If
            myFont.Dispose()
            sfFormat.Dispose()
        End Try
    End Sub
End Class
