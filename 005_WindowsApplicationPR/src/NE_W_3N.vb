' Builds an on-screen copy of a state form and prints it to PDF. On load, RetrieveInfomation fills
' the text boxes from the company record, the state ID, the year and state W2 totals. Some boxes
' are copies of others, and the rest are left for the user to type in. PrintReport draws a
' resource image across the whole PDF page, then writes each box's text, and an "X" for each
' ticked check box, at the box's on-screen position scaled into page coordinates. It saves the PDF
' to the company's temp folder, hands it to StartAndWaitProcess, and deletes it afterwards.
Imports System.IO

Friend Class NE_W_3N

    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub NE_W_3N_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The visual style is applied before the fields are filled, so the form is styled by the
        ' time data appears.
        Me.VisualStyle = g_ProgramVisualStyle
        Call RetrieveInfomation()
    End Sub

    ''' <summary>
    ''' Fills every computed field from shared globals (g_strState, g_Year). It runs once on load,
    ''' so later edits to the boxes are what PrintReport prints.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim strSTATEID As String = g_strState
        Dim strYear As String = g_Year
        Dim dtmStartDate, dtmFirstDate, dtmSecondDate As DateTime
        dtmStartDate = New DateTime(g_Year, 1, 1)
        dtmFirstDate = New DateTime(g_Year, 12, 31)
        Dim dtmReportDate As New DateTime(g_Year, 3, 15)
        ' The due date shown in TextBox11 is March 15 of the following year: if g_Year is N,
        ' dtmSecondDate is March 15 of N+1.
        dtmSecondDate = dtmReportDate.AddYears(1)
        Dim companyAddresss As Hashtable

        companyAddresss = New Hashtable()
        ' RetrieveCompanyInfomation fills the table under integer keys. Keys 1, 3, 4, 5, 6 and 7
        ' are read below, and a missing key yields Nothing, which shows as empty text.
        RetrieveCompanyInfomation(companyAddresss)
        TextBox1.Text = companyAddresss(1)
        TextBox2.Text = companyAddresss(3)
        TextBox3.Text = companyAddresss(4)
        ' Keys 5, 6 and 7 are joined with ", " into one line, so missing parts still leave the
        ' separators. The four values are then repeated into TextBox5–TextBox8.
        TextBox4.Text = companyAddresss(5) & ", " & companyAddresss(6) & ", " & companyAddresss(7)
        '-----------------------------------------------------
        TextBox5.Text = TextBox1.Text
        TextBox6.Text = TextBox2.Text
        TextBox7.Text = TextBox3.Text
        TextBox8.Text = TextBox4.Text
        '-----------------------------------------------------
        TextBox9.Text = GetStateID(strSTATEID, PR_StateIDType._SWTID)
        TextBox10.Text = strYear
        ' "Short Date" follows the current culture, so the printed date order depends on the
        ' machine's regional settings.
        TextBox11.Text = Format(dtmSecondDate, "Short Date")
        '-----------------------------------------------------
        Dim iTotalNumberOfEmployee As Integer = 0
        Dim dcTotalWagesTax As Decimal = 0
        Dim dcTotalIncomeTaxWithheld As Decimal = 0
        ' The three totals start at zero and are displayed after RetrieveStateW2Information runs
        ' for the same year and state.
        RetrieveStateW2Information(iTotalNumberOfEmployee, dcTotalWagesTax, dcTotalIncomeTaxWithheld, g_Year, g_strState)
        TextBox12.Text = iTotalNumberOfEmployee.ToString
        TextBox13.Text = FormatNumber(dcTotalWagesTax, 2)
        ' TextBox17 repeats the wages total, and TextBox25 and TextBox28 repeat the withheld
        ' total. They are copied as formatted text, so editing TextBox13 or TextBox18 afterwards
        ' does not update them.
        TextBox17.Text = TextBox13.Text
        TextBox18.Text = FormatNumber(dcTotalIncomeTaxWithheld, 2)
        TextBox25.Text = TextBox18.Text
        TextBox28.Text = TextBox18.Text
    End Sub

    Private Sub ActPrint_Click(sender As Object, e As EventArgs) Handles ActPrint.Click
        Call PrintReport()
    End Sub

    ''' <summary>
    ''' Positions in the PDF come from the controls' on-screen locations, so moving a text box in
    ''' the designer moves its printed value too.
    ''' </summary>
    Private Sub PrintReport()
        Dim printFont As Font = New Font(PRINT_FONT, 11)
        Dim smallFont As Font = New Font(PRINT_FONT, 9)
        C1PdfDocument1.Clear()

        ' The temp PDF lives under the database path in a per-company "_temp" folder, which is
        ' created if missing before saving.
        Dim strFilePath As String = g_strDatabasePath & g_strMyCompanyID & "_temp\"
        Dim strPrintedFilePath As String = strFilePath & "myTempPrinted.pdf"
        Dim nLeft As Integer = 0
        Dim nTop As Integer = 0
        ' These factors scale control coordinates to page coordinates. For example, a box at
        ' X=200, Y=100 prints at 143, 71.
        Dim dblAdjustWidth As Single = 0.715
        Dim dblAdjustHeight As Single = 0.71
        Dim pageReact As RectangleF = C1PdfDocument1.PageRectangle
        Dim strFormat As StringFormat = New StringFormat()
        Dim Form As Image = Nothing

        Try
            Dim r As New Rectangle(C1PictureBox1.Bounds.Location, C1PictureBox1.Bounds.Size)
            ' When the picture box sits above its panel's origin, the panel is scrolled back to
            ' the top so the locations read below are not shifted by the scroll offset.
            If C1PictureBox1.Location.Y < 0 Then
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            ' The background image is drawn first across the full page rectangle so all text is
            ' layered on top of it.
            Form = My.Resources.Resources.NE_W_3N
            C1PdfDocument1.DrawImage(Form, C1PdfDocument1.PageRectangle)

            strFormat.LineAlignment = StringAlignment.Center
            strFormat.Alignment = StringAlignment.Near

            ' Left-aligned fields use a wide 1000×25 box, with text centred vertically in the
            ' 25-unit band at each scaled position.
            Dim nPrintArea As New RectangleF(nLeft, nTop, 1000, 25)

            nPrintArea.X = nLeft + (TextBox9.Location.X * dblAdjustWidth)
            nPrintArea.Y = nTop + (TextBox9.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox9.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.X = nLeft + (TextBox10.Location.X * dblAdjustWidth)
            ' Only X changes here, so TextBox10 and TextBox11 print on the same row as TextBox9.
            C1PdfDocument1.DrawString(TextBox10.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.X = nLeft + (TextBox11.Location.X * dblAdjustWidth)
            C1PdfDocument1.DrawString(TextBox11.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.Y = nTop + (TextBox1.Location.Y * dblAdjustHeight)
            nPrintArea.X = nLeft + (TextBox1.Location.X * dblAdjustWidth)
            C1PdfDocument1.DrawString(TextBox1.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            ' Y alone is updated for TextBox2–TextBox4, so they share TextBox1's column, and
            ' TextBox6–TextBox8 likewise share TextBox5's.
            nPrintArea.Y = nTop + (TextBox2.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox2.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.Y = nTop + (TextBox3.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox3.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.Y = nTop + (TextBox4.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox4.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.Y = nTop + (TextBox5.Location.Y * dblAdjustHeight)
            nPrintArea.X = nLeft + (TextBox5.Location.X * dblAdjustWidth)
            C1PdfDocument1.DrawString(TextBox5.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.Y = nTop + (TextBox6.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox6.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.Y = nTop + (TextBox7.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox7.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.Y = nTop + (TextBox8.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox8.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            If CheckBox1.Checked = True Then
                nPrintArea.X = nLeft + (CheckBox1.Location.X * dblAdjustWidth)
                ' The "X" is raised 5 units relative to the check box's scaled position.
                nPrintArea.Y = nTop + (CheckBox1.Location.Y * dblAdjustHeight) - 5
                C1PdfDocument1.DrawString("X", printFont, Brushes.Black, nPrintArea, strFormat)
            End If
            If CheckBox2.Checked = True Then
                nPrintArea.X = nLeft + (CheckBox2.Location.X * dblAdjustWidth)
                nPrintArea.Y = nTop + (CheckBox2.Location.Y * dblAdjustHeight) - 5
                C1PdfDocument1.DrawString("X", printFont, Brushes.Black, nPrintArea, strFormat)
            End If
            nPrintArea.X = nLeft + (TextBox12.Location.X * dblAdjustWidth)
            nPrintArea.Y = nTop + (TextBox12.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox12.Text, printFont, Brushes.Black, nPrintArea, strFormat)
            '----------------------------------------------------------------------------------------
            nPrintArea = New RectangleF(nLeft, nTop, 80, 25)

            strFormat.Alignment = StringAlignment.Far

            nPrintArea.X = nLeft + (TextBox13.Location.X * dblAdjustWidth)
            nPrintArea.Y = nTop + (TextBox13.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox13.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            ' TextBox14–TextBox16, TextBox19–TextBox24, TextBox26, TextBox27 and TextBox29 are not
            ' set in RetrieveInfomation, so they print whatever they hold at print time.
            nPrintArea.Y = nTop + (TextBox14.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox14.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.Y = nTop + (TextBox15.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox15.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.Y = nTop + (TextBox16.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox16.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.Y = nTop + (TextBox17.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox17.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.Y = nTop + (TextBox18.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox18.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.X = nLeft + (TextBox19.Location.X * dblAdjustWidth)
            nPrintArea.Y = nTop + (TextBox19.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox19.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.Y = nTop + (TextBox20.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox20.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.Y = nTop + (TextBox21.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox21.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.Y = nTop + (TextBox22.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox22.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.Y = nTop + (TextBox23.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox23.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.X = nLeft + (TextBox24.Location.X * dblAdjustWidth)
            nPrintArea.Y = nTop + (TextBox24.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox24.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.Y = nTop + (TextBox25.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox25.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.Y = nTop + (TextBox26.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox26.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.Y = nTop + (TextBox27.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox27.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.Y = nTop + (TextBox28.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox28.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            nPrintArea.Y = nTop + (TextBox29.Location.Y * dblAdjustHeight)
            C1PdfDocument1.DrawString(TextBox29.Text, printFont, Brushes.Black, nPrintArea, strFormat)

            ' The directory part is everything before the last slash or backslash, here the
            ' "_temp" folder.
            IO.Directory.CreateDirectory(strPrintedFilePath.Substring(0, strPrintedFilePath.LastIndexOfAny({"\"c, "/"c})))
            C1PdfDocument1.Save(strPrintedFilePath)
            ' The file is deleted in Finally only after StartAndWaitProcess returns.
            StartAndWaitProcess(strPrintedFilePath)
        Catch ex As Exception
            ' Any failure in drawing, saving or launching is reported in a message box, and the
            ' cleanup below still runs.
            MsgBox(MSG_PRINT_1 & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
        Finally
            ' Cleanup runs on both success and failure: the temp PDF is removed if it exists, the
            ' background image is disposed only if it was loaded, and both fonts are released.
            If File.Exists(strPrintedFilePath) Then My.Computer.FileSystem.DeleteFile(strPrintedFilePath)
            If Form IsNot Nothing Then Form.Dispose()
            printFont.Dispose()
            smallFont.Dispose()
        End Try
    End Sub

End Class
