' Shows a quarterly state withholding return on screen and prints it to PDF. On load,
' RetrieveInfomation fills the text boxes from the shared globals: company details, the state
' account ID, the quarter's end and due dates, and the state tax withheld from all employees
' except 1099 payees. Several boxes hold copies of others, because the form shows the same value
' twice. PrintReport draws the form's image on a PDF page, then draws each text box's text at its
' on-screen position scaled to the page. It saves the PDF in the company folder, opens it, and
' deletes it afterwards.
Imports C1.C1Pdf
Imports System.IO
Imports C1.Win.C1Command
Friend Class ND_306
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub ND_306_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        '======================================================================
        'The Part of Setting Visual Style
        '======================================================================
        Me.VisualStyle = g_ProgramVisualStyle
        '======================================================================
        'Load Information
        '======================================================================
        Call RetrieveInfomation()
    End Sub

    Private Sub RetrieveInfomation()
        Dim strState As String = g_strState
        Dim strYear As String = g_Year
        Dim strQuarter As String = g_Quarter
        Dim dtmStartDate As Date
        Dim dtmEndDate As Date
        Dim dtmDueDate As Date
        Dim decStateTax As Decimal
        Dim objStateArr As System.Collections.Hashtable = New System.Collections.Hashtable

        'Part 1 - Employer Information'
        Call RetrieveCompanyInfomation(objStateArr)
        ' RetrieveCompanyInfomation fills the table, and only the entries keyed 1, 3, 5, 6 and 7
        ' are used here. A key missing from the Hashtable returns Nothing, which leaves the text
        ' box empty.
        TextBox1.Text = objStateArr(1)
        TextBox10.Text = TextBox1.Text
        TextBox2.Text = objStateArr(3)
        TextBox11.Text = TextBox2.Text
        TextBox3.Text = objStateArr(5) & CR_SPACE_STRING & objStateArr(6) & "," & CR_SPACE_STRING & objStateArr(7)
        TextBox12.Text = TextBox3.Text
        'Part 2 - State Account Number'
        TextBox4.Text = GetStateID(strState, PR_StateIDType._SWTID)
        TextBox7.Text = TextBox4.Text
        '-------------------------Part - Period---------------------
        dtmStartDate = New Date(Val(strYear), 3 * Val(strQuarter) - 2, 1)
        ' Takes day 1 of the quarter's third month, adds a month and steps back a day to get the
        ' quarter's last day. For quarter 2 that is the last day of month 6.
        dtmEndDate = New Date(dtmStartDate.Year, dtmStartDate.Month + 2, 1).AddMonths(1).AddDays(-1)
        ' The due date is the last day of the month after the quarter ends. For quarter 2 that is
        ' the last day of month 7.
        dtmDueDate = New Date(dtmStartDate.Year, dtmStartDate.Month + 2, 1).AddMonths(2).AddDays(-1)
        TextBox5.Text = Format(dtmEndDate, CR_STYLE_MMDDYYYY)
        TextBox6.Text = Format(dtmDueDate, CR_STYLE_MMDDYYYY)
        TextBox8.Text = TextBox5.Text
        '-------------------------Part - Employer Withholding Collections ----------------
        'Calculate the State Deduction Tax'
        decStateTax = 0
        decStateTax = GetStateDeductionAmountExept1099ForAllEmployees(dtmStartDate, dtmEndDate, strState, PR_DeductionDefault._StateWT)
        TextBox9.Text = FormatNumber(decStateTax, 2)
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub

    Private Sub PrintReport()
        Dim fntTitle As Font
        Dim strCompanyFolder As String
        Dim strPDFSourecFile As String
        Dim iRow As Integer
        Dim iRowStep As Integer
        Dim xRate As Single
        Dim yRate As Single
        Dim stFormat As StringFormat = New StringFormat

        fntTitle = New Font(CR_FONT_TAHOMA, 11)
        ' Clears the document so a repeated print does not add to the previous output.
        C1PdfDocument1.Clear()
        strCompanyFolder = g_strDatabasePath & g_strMyCompanyID & "\"
        strPDFSourecFile = strCompanyFolder & "ND_306.PDF"
        iRow = 0
        iRowStep = 0
        xRate = 0.725
        yRate = 0.715
        ' The rectangle is replaced before use. Only its X and Y change per field, and X is kept
        ' from the previous field when a field is not given its own.
        Dim objTrimRect As RectangleF = C1PdfDocument1.PageRectangle
        Dim objImage As Bitmap = Nothing
        Try
            ' If the picture box has been scrolled, the panel is scrolled back to the top so the
            ' text box locations read below match the unscrolled layout.
            If C1PictureBox1.Bounds.Location.Y < 0 Then
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If
            objImage = My.Resources.Resources.ND_306
            ' The form image is drawn over the whole page first, so the field text lands on top of
            ' it.
            C1PdfDocument1.DrawImage(objImage, C1PdfDocument1.PageRectangle)
            stFormat.LineAlignment = StringAlignment.Center
            stFormat.Alignment = StringAlignment.Near
            objTrimRect = New RectangleF(iRow, iRowStep, 1000, 25)

            ' Screen positions are scaled by xRate and yRate to page coordinates. For example, a
            ' box at Y = 100 prints at Y = 71.5. iRow and iRowStep stay 0.
            objTrimRect.Y = iRowStep + TextBox1.Location.Y * yRate
            objTrimRect.X = iRow + TextBox1.Location.X * xRate
            C1PdfDocument1.DrawString(TextBox1.Text, fntTitle, Brushes.Black, objTrimRect, stFormat)
            objTrimRect.Y = iRowStep + TextBox2.Location.Y * yRate
            C1PdfDocument1.DrawString(TextBox2.Text, fntTitle, Brushes.Black, objTrimRect, stFormat)
            objTrimRect.Y = iRowStep + TextBox3.Location.Y * yRate
            C1PdfDocument1.DrawString(TextBox3.Text, fntTitle, Brushes.Black, objTrimRect, stFormat)

            objTrimRect.Y = iRowStep + TextBox4.Location.Y * yRate
            objTrimRect.X = iRow + TextBox4.Location.X * xRate
            C1PdfDocument1.DrawString(TextBox4.Text, fntTitle, Brushes.Black, objTrimRect, stFormat)
            objTrimRect.Y = iRowStep + TextBox5.Location.Y * yRate
            C1PdfDocument1.DrawString(TextBox5.Text, fntTitle, Brushes.Black, objTrimRect, stFormat)
            objTrimRect.X = iRow + TextBox6.Location.X * xRate
            objTrimRect.Y = iRowStep + TextBox6.Location.Y * yRate
            C1PdfDocument1.DrawString(TextBox6.Text, fntTitle, Brushes.Black, objTrimRect, stFormat)
            objTrimRect.X = iRow + TextBox7.Location.X * xRate
            objTrimRect.Y = iRowStep + TextBox7.Location.Y * yRate
            C1PdfDocument1.DrawString(TextBox7.Text, fntTitle, Brushes.Black, objTrimRect, stFormat)
            objTrimRect.Y = iRowStep + TextBox8.Location.Y * yRate
            C1PdfDocument1.DrawString(TextBox8.Text, fntTitle, Brushes.Black, objTrimRect, stFormat)

            'Part 1 - Employer Information
            objTrimRect.Y = iRowStep + TextBox10.Location.Y * yRate
            objTrimRect.X = iRow + TextBox10.Location.X * xRate
            C1PdfDocument1.DrawString(TextBox10.Text, fntTitle, Brushes.Black, objTrimRect, stFormat)
            objTrimRect.Y = iRowStep + TextBox11.Location.Y * yRate
            C1PdfDocument1.DrawString(TextBox11.Text, fntTitle, Brushes.Black, objTrimRect, stFormat)
            objTrimRect.Y = iRowStep + TextBox12.Location.Y * yRate
            C1PdfDocument1.DrawString(TextBox12.Text, fntTitle, Brushes.Black, objTrimRect, stFormat)

            ' The amount gets a narrower 120-wide box with far alignment, so the figure is
            ' right-aligned inside it.
            objTrimRect = New RectangleF(iRow, iRowStep, 120, 25)
            stFormat.Alignment = StringAlignment.Far
            objTrimRect.X = iRow + TextBox9.Location.X * xRate
            objTrimRect.Y = iRowStep + TextBox9.Location.Y * yRate
            ' The text is parsed back into a number and its group separators are removed. Text
            ' edited to a non-number makes Decimal.Parse throw, which the Catch reports.
            C1PdfDocument1.DrawString(FormatNumber(Decimal.Parse(TextBox9.Text), 2).ToString.Replace(",", ""), fntTitle, Brushes.Black, objTrimRect, stFormat)

            C1PdfDocument1.Save(strPDFSourecFile)
            StartAndWaitProcess(strPDFSourecFile)
        Catch ex As Exception
            MsgBox(TEXT_061_MESSAGE & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs whether or not printing failed. After StartAndWaitProcess returns, the PDF is
            ' removed, so it never stays in the company folder.
            If File.Exists(strPDFSourecFile) Then My.Computer.FileSystem.DeleteFile(strPDFSourecFile)
            If objImage IsNot Nothing Then objImage.Dispose()
        End Try
    End Sub

End Class
