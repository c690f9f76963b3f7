' Shows a form filled with company details and the year, and prints it as a PDF. On load,
' RetrieveInfomation copies entries from a Hashtable into the text boxes. On Print, PrintReport
' draws the background image over the whole page. It then writes each text box's text at a point
' scaled from that box's position on the form. The PDF is saved to a file, handed to
' StartAndWaitProcess, and deleted in the Finally block.
Imports System.IO
Friend Class VA_16

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    Private Sub VA_16_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' Runs once per load, so the text boxes are filled before the user can press Print.
        Call RetrieveInfomation()
    End Sub
    Private Sub RetrieveInfomation()
        'Company information: Name, EIN, SIN, Address, Phone
        Dim strState As String = g_strState
        Dim CompanyInfo As New Hashtable
        Dim strYear As String = g_Year

        ' The method fills the Hashtable through its parameter, keyed by Integer. A missing key
        ' yields Nothing, which leaves that text box empty rather than failing.
        Call RetrieveCompanyInfomation(CompanyInfo)
        Me.TextBox1.Text = CType(CompanyInfo.Item(1), String)
        Me.TextBox2.Text = CType(CompanyInfo.Item(3), String)
        Me.TextBox3.Text = CType(CompanyInfo.Item(5), String)
        Me.TextBox6.Text = CType(CompanyInfo.Item(6), String)
        Me.TextBox7.Text = CType(CompanyInfo.Item(7), String)
        Me.TextBox4.Text = CType(CompanyInfo.Item(0), String)
        Me.TextBox5.Text = strYear

    End Sub
    ''' <summary>
    ''' Builds the first and last day of the given quarter in g_Year. For quarter 2, d1 = April 1
    ''' and d2 starts as June 1. AddMonths(1) gives July 1, and AddDays(-1) gives June 30. Both
    ''' dates go to the state deduction lookup.
    ''' </summary>
    Private Sub CalculateReport(ByVal intQuarter As Integer, ByRef dblTaxWithheldAmount As Single)
        'Create beginning and ending process date for the report
        Dim d1 As Date, d2 As Date
        d1 = New Date(g_Year, 3 * intQuarter - 2, 1)
        ' d1.Month + 2 stays at 12 or below only for quarters 1 to 4; any other value makes the
        ' Date constructor throw.
        d2 = New Date(d1.Year, d1.Month + 2, 1)
        d2 = d2.AddMonths(1).AddDays(-1)

        'Tax withheld amount
        dblTaxWithheldAmount = CType(GetStateDeductionAmountExept1099(d1, d2, g_strState, PR_DeductionDefault._StateWT), Single)

    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub

    Private Sub PrintReport()
        Dim MyPdfFont As New Font("Tahoma", 11)

        ' This path only serves as the prefix of the target file name.
        Dim strSourceFileName As String = g_strDatabasePath & g_strMyCompanyID & "CA_941TR.pdf"

        Dim strTargetFileName As String = strSourceFileName & g_strAppendFilename

        Dim x As Integer = 0, y As Integer = 0    'Cursor
        ' Converts form pixel positions to PDF page coordinates. A text box at X = 200 is drawn at
        ' 200 × 0.725 = 145.
        Dim fx As Single = 0.725, fy As Single = 0.71  'Stride
        Dim rect As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat
        Dim image As Image = Nothing

        Me.C1PictureBox1.Focus()
        ' Clears the document so a repeated print does not stack output from the previous run.
        Me.C1PdfDocument1.Clear()

        Try
            image = My.Resources.VA_16
            C1PdfDocument1.DrawImage(image, C1PdfDocument1.PageRectangle)

            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            ' Text boxes are 1000 wide and 25 high, with left-aligned text centred vertically.
            rect = New RectangleF(x, y, 1000, 25)

            'Company information: Name, EIN, SIN, Address, Phone
            'Telephone, Quarter, Year
            rect.Y = y + Me.TextBox4.Location.Y * fy
            rect.X = x + Me.TextBox4.Location.X * fx
            C1PdfDocument1.DrawString(Me.TextBox4.Text, MyPdfFont, Brushes.Black, rect, sf)

            rect.Y = y + Me.TextBox5.Location.Y * fy
            rect.X = x + Me.TextBox5.Location.X * fx
            C1PdfDocument1.DrawString(Me.TextBox5.Text, MyPdfFont, Brushes.Black, rect, sf)

            rect.Y = y + Me.TextBox6.Location.Y * fy
            rect.X = x + Me.TextBox6.Location.X * fx
            C1PdfDocument1.DrawString(Me.TextBox6.Text, MyPdfFont, Brushes.Black, rect, sf)


            rect.X = x + Me.TextBox1.Location.X * fx
            rect.Y = y + Me.TextBox1.Location.Y * fy
            C1PdfDocument1.DrawString(Me.TextBox1.Text, MyPdfFont, Brushes.Black, rect, sf)

            ' X is reused from TextBox1, so TextBox2 and TextBox3 share its left edge and only Y
            ' changes.
            rect.Y = y + Me.TextBox2.Location.Y * fy
            C1PdfDocument1.DrawString(Me.TextBox2.Text, MyPdfFont, Brushes.Black, rect, sf)

            rect.Y = y + Me.TextBox3.Location.Y * fy
            C1PdfDocument1.DrawString(Me.TextBox3.Text, MyPdfFont, Brushes.Black, rect, sf)



            rect.X = x + Me.TextBox7.Location.X * fx
            rect.Y = y + Me.TextBox7.Location.Y * fy
            C1PdfDocument1.DrawString(Me.TextBox7.Text, MyPdfFont, Brushes.Black, rect, sf)

            rect.Y = y + Me.TextBox8.Location.Y * fy
            rect.X = x + Me.TextBox8.Location.X * fx
            C1PdfDocument1.DrawString(Me.TextBox8.Text, MyPdfFont, Brushes.Black, rect, sf)

            rect.X = x + Me.TextBox9.Location.X * fx
            rect.Y = y + Me.TextBox9.Location.Y * fy
            C1PdfDocument1.DrawString(Me.TextBox9.Text, MyPdfFont, Brushes.Black, rect, sf)

            rect.Y = y + Me.TextBox10.Location.Y * fy
            rect.X = x + Me.TextBox10.Location.X * fx
            C1PdfDocument1.DrawString(Me.TextBox10.Text, MyPdfFont, Brushes.Black, rect, sf)

            rect.Y = y + Me.TextBox11.Location.Y * fy
            rect.X = x + Me.TextBox11.Location.X * fx
            C1PdfDocument1.DrawString(Me.TextBox11.Text, MyPdfFont, Brushes.Black, rect, sf)

            'Monetary value
            rect = New RectangleF(x, y, 150, 25)
            sf.Alignment = StringAlignment.Far

            rect.X = x + Me.TextBox12.Location.X * fx
            rect.Y = y + Me.TextBox12.Location.Y * fy
            ' FormatNumber fixes two decimals. Text that is not numeric makes it throw, and the
            ' Catch below reports the error instead.
            C1PdfDocument1.DrawString(FormatNumber(Me.TextBox12.Text, 2), MyPdfFont, Brushes.Black, rect, sf)

            ' TextBox13 through TextBox17 keep TextBox12's X and change only Y, so they print in
            ' one column.
            rect.Y = y + Me.TextBox13.Location.Y * fy
            C1PdfDocument1.DrawString(FormatNumber(Me.TextBox13.Text, 2), MyPdfFont, Brushes.Black, rect, sf)

            rect.Y = y + Me.TextBox14.Location.Y * fy
            C1PdfDocument1.DrawString(FormatNumber(Me.TextBox14.Text, 2), MyPdfFont, Brushes.Black, rect, sf)

            rect.Y = y + Me.TextBox15.Location.Y * fy
            ' TextBox15 through TextBox17 are drawn as entered, without number formatting.
            C1PdfDocument1.DrawString(Me.TextBox15.Text, MyPdfFont, Brushes.Black, rect, sf)

            rect.Y = y + Me.TextBox16.Location.Y * fy
            C1PdfDocument1.DrawString(Me.TextBox16.Text, MyPdfFont, Brushes.Black, rect, sf)

            rect.Y = y + Me.TextBox17.Location.Y * fy
            C1PdfDocument1.DrawString(Me.TextBox17.Text, MyPdfFont, Brushes.Black, rect, sf)

            C1PdfDocument1.Save(strTargetFileName)

            ' The file is deleted in the Finally block, so it exists only until this call returns.
            StartAndWaitProcess(strTargetFileName)

        Catch ex2 As Exception
            MsgBox("The report could notÂbe displayed." & ex2.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Deletion also runs after a failure, so a partly written file is not left behind.
            If File.Exists(strTargetFileName) = True Then
                My.Computer.FileSystem.DeleteFile(strTargetFileName)
            End If
            If image IsNot Nothing Then image.Dispose()
            MyPdfFont.Dispose()
        End Try
    End Sub
End Class
