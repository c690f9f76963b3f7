' Fills an on-screen state withholding return from the company record and one chosen month, then
' prints it to a PDF. On load, the company fields are read once and the month list is bound;
' selecting index 0 raises the selection event, which runs CalculateReport for the first month.
' Each month change recalculates the totals. Printing reads the text boxes back out of the form,
' draws them over a scanned form image at their scaled on-screen positions, saves and opens the
' file, then deletes it.
Imports System.IO
Imports System.Drawing.Printing
Imports C1.C1Pdf

Friend Class MA_M_942

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub MA_M_942_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.VisualStyle = CType(Utility.g_ProgramVisualStyle, C1.Win.C1Ribbon.VisualStyle)
        Call RetrieveInfomation()
        For Each strItem As Object In listMonth
            ComboBox1.Items.Add(strItem)
        Next
        ComboBox1.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' The hashtable is keyed by number; keys 5, 6 and 7 are joined with two spaces into one line,
    ''' and key 4 is not shown.
    ''' </summary>
    Private Sub RetrieveInfomation()

        Dim tblCompanyInformation As New Hashtable
        Call RetrieveCompanyInfomation(tblCompanyInformation)
        TextBox1.Text = tblCompanyInformation.Item(1)   'Name
        TextBox2.Text = tblCompanyInformation.Item(2)   'Address
        TextBox3.Text = tblCompanyInformation.Item(3)   'Other
        TextBox4.Text = tblCompanyInformation.Item(5) & "  " & tblCompanyInformation.Item(6) & "  " & tblCompanyInformation.Item(7)

        TextBox5.Text = tblCompanyInformation.Item(0)  'Tax ID

    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Call CalculateReport()
    End Sub
    Private Sub CalculateReport()
        ' The month is SelectedIndex + 1, so index 0 is month 1. The end date is the first of the
        ' month plus one month minus one day, which gives the last day of the month; for index 1
        ' that is 28 or 29 depending on g_Year.
        Dim dtSDate As New Date(g_Year, (ComboBox1.SelectedIndex + 1), 1)
        Dim dtEDate As Date = New Date(g_Year, (ComboBox1.SelectedIndex + 1), 1).AddMonths(1).AddDays(-1)

        TextBox6.Text = g_Year

        TextBox7.Text = GetNumberOfEmployeesSubjecttoSWTForState(dtSDate, dtEDate, g_strState)

        Dim amt As Decimal = 0
        amt = GetStateDeductionAmountExept1099(dtSDate, dtEDate, g_strState, PR_DeductionDefault._StateWT)
        TextBox8.Text = FormatNumber(amt, 2)
        TextBox9.Text = "0"
        TextBox10.Text = TextBox8.Text
        TextBox11.Text = "0"
        TextBox12.Text = "0"
        TextBox13.Text = TextBox8.Text
    End Sub
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Call PrintReport()
    End Sub

    Private Sub PrintReport()
        Dim itemFont As New Font(My.Resources.Font_Name, 11)
        C1PictureBox1.Focus()
        Dim strPath As String
        'Create a new document
        C1PdfDocument1.Clear()
        strPath = g_strDatabasePath & g_strMyCompanyID & My.Resources.Print_Path          'create the folder path
        Dim strFileName As String = strPath & My.Resources.form_942_Name
        Dim intLeft As Integer = 0, intTop As Integer = 0
        ' Scale factors turn form pixel positions into PDF coordinates; a box at X=200, Y=100
        ' lands at 145, 70.
        Dim currentX As Single = 0.725, currentY As Single = 0.7
        Dim slideSize As RectangleF = C1PdfDocument1.PageRectangle
        Dim strFormat As New StringFormat
        Dim img As Image = My.Resources.MA_M_942
        Try
            ' The form image fills the whole page, and every string is drawn on top of it.
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
            strFormat.LineAlignment = StringAlignment.Center
            strFormat.Alignment = StringAlignment.Near
            ' Text fields use a 1000-wide, 25-high box aligned left, so long text is not clipped
            ' early.
            slideSize = New RectangleF(intLeft, intTop, 1000, 25)
            slideSize.Y = intTop + TextBox7.Location.Y * currentY
            slideSize.X = intLeft + TextBox7.Location.X * currentX
            C1PdfDocument1.DrawString(TextBox7.Text, itemFont, Brushes.Black, slideSize, strFormat)
            slideSize.Y = intTop + TextBox5.Location.Y * currentY
            slideSize.X = intLeft + TextBox5.Location.X * currentX
            C1PdfDocument1.DrawString(TextBox5.Text, itemFont, Brushes.Black, slideSize, strFormat)

            ' Only X is moved here, so the month/year string shares TextBox5's row. Str adds a
            ' leading space to a positive number, so month 3 prints as " 3/" followed by the year.
            slideSize.X = intLeft + TextBox6.Location.X * currentX
            Dim strWeeks As String = String.Empty

            strWeeks = Str(ComboBox1.SelectedIndex + 1) & "/" & TextBox6.Text
            C1PdfDocument1.DrawString(strWeeks, itemFont, Brushes.Black, slideSize, strFormat)

            ' The four address lines all reuse TextBox1's X and only change Y.
            slideSize.X = intLeft + TextBox1.Location.X * currentX
            slideSize.Y = intTop + TextBox1.Location.Y * currentY
            C1PdfDocument1.DrawString(TextBox1.Text, itemFont, Brushes.Black, slideSize, strFormat)

            slideSize.Y = intTop + TextBox2.Location.Y * currentY
            C1PdfDocument1.DrawString(TextBox2.Text, itemFont, Brushes.Black, slideSize, strFormat)

            slideSize.Y = intTop + TextBox3.Location.Y * currentY
            C1PdfDocument1.DrawString(TextBox3.Text, itemFont, Brushes.Black, slideSize, strFormat)

            slideSize.Y = intTop + TextBox4.Location.Y * currentY
            C1PdfDocument1.DrawString(TextBox4.Text, itemFont, Brushes.Black, slideSize, strFormat)

            ' Amount boxes are 85 wide and right-aligned, so figures end at X + 85 and their
            ' decimals line up.
            slideSize = New RectangleF(intLeft, intTop, 85, 25)
            strFormat.Alignment = StringAlignment.Far
            slideSize.X = intLeft + TextBox8.Location.X * currentX
            slideSize.Y = intTop + TextBox8.Location.Y * currentY
            C1PdfDocument1.DrawString(TextBox8.Text, itemFont, Brushes.Black, slideSize, strFormat)

            slideSize.Y = intTop + TextBox9.Location.Y * currentY
            C1PdfDocument1.DrawString(TextBox9.Text, itemFont, Brushes.Black, slideSize, strFormat)

            slideSize.Y = intTop + TextBox10.Location.Y * currentY
            C1PdfDocument1.DrawString(TextBox10.Text, itemFont, Brushes.Black, slideSize, strFormat)

            slideSize.Y = intTop + TextBox11.Location.Y * currentY
            C1PdfDocument1.DrawString(TextBox11.Text, itemFont, Brushes.Black, slideSize, strFormat)

            slideSize.Y = intTop + TextBox12.Location.Y * currentY
            C1PdfDocument1.DrawString(TextBox12.Text, itemFont, Brushes.Black, slideSize, strFormat)

            slideSize.Y = intTop + TextBox13.Location.Y * currentY
            C1PdfDocument1.DrawString(TextBox13.Text, itemFont, Brushes.Black, slideSize, strFormat)

            'Save to PDF file
            C1PdfDocument1.Save(strFileName)

            'Start PDF file
            StartAndWaitProcess(strFileName)
        Catch ex As System.Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' This runs even after an error and after StartAndWaitProcess returns, so no PDF stays
            ' in the print folder.
            If System.IO.File.Exists(strFileName) Then
                My.Computer.FileSystem.DeleteFile(strFileName)
            End If
        End Try

    End Sub

End Class
