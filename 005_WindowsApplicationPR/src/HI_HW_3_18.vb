''' <summary>
''' Fills a state tax form from payroll data and prints it over a scanned form image as a PDF. On
''' load, RetrieveInfomation puts the tax year, the company entries, the state withholding ID and
''' the state W-2 count and total into text boxes, and computes a tax of 0.005 times the total.
''' PrintReport draws the image resource and then each text box value at the box's form position,
''' scaled onto the page. It saves the PDF under the company's TaxPrint folder, passes the file to
''' StartAndWaitProcess, and deletes it in the Finally block.
''' </summary>
Friend Class HI_HW_3_18
    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub HI_HW_3_18_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The shared program visual style is applied before the boxes are filled.
        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveInfomation()
    End Sub
    Private Sub RetrieveInfomation()
        Dim g_strState As String = Utility.g_strState
        Dim year As String = g_Year
        Dim cmy As New Hashtable
        Dim TaxYear As String
        Dim WorkStateID As String
        Dim StateTax As Decimal
        Dim OverTotal As Decimal
        Dim OverNumbers As Integer
        Dim TaxTotal As Decimal
        TaxYear = year
        TextBox1.Text = TaxYear
        RetrieveCompanyInfomation(cmy)
        ' The Hashtable is read by the integer keys 0 and 1. A missing key gives Nothing, which
        ' shows as an empty text box.
        TextBox4.Text = cmy.Item(0)
        TextBox2.Text = cmy.Item(1)
        ' The ID is shown as stored here. The print step upper-cases it and removes hyphens, so
        ' "ab-12" prints as "AB12".
        WorkStateID = GetStateID(g_strState, PR_StateIDType._SWTID)
        TextBox3.Text = WorkStateID
        ' The four totals are reset to zero before RetrieveStateW2Information runs for the current
        ' year and state.
        OverNumbers = 0
        TaxTotal = 0
        OverTotal = 0
        StateTax = 0
        RetrieveStateW2Information(OverNumbers, TaxTotal, OverTotal, g_Year, g_strState)
        ' OverTotal is replaced by TaxTotal, so any value the call left in OverTotal is not used.
        OverTotal = TaxTotal
        ' With a TaxTotal of 20000, StateTax is 100 and shows as "100.00". The same 0.005 rate is
        ' written to TextBox8.
        StateTax = OverTotal * 0.005
        TextBox5.Text = OverNumbers.ToString
        TextBox6.Text = FormatNumber(StateTax, 2)
        ' FormatNumber adds group separators, so TextBox7 holds "20,000.00". TextBox10, 13, 16 and
        ' 17 copy this text, and printing strips the commas.
        TextBox7.Text = FormatNumber(OverTotal, 2)
        TextBox8.Text = "0.005"
        TextBox9.Text = "0"
        TextBox10.Text = TextBox7.Text
        TextBox11.Text = "0.0"
        TextBox12.Text = "0"
        TextBox13.Text = TextBox7.Text
        TextBox14.Text = "1.0"
        TextBox15.Text = "0"
        TextBox16.Text = TextBox7.Text
        TextBox17.Text = TextBox7.Text
    End Sub

    Private Sub ActPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub
    Private Sub PrintReport()
        Dim RE As RectangleF
        Dim sFormat As StringFormat
        Dim offsetX As Integer = 0
        Dim offsetY As Integer = 0
        Dim FileName, RepTitle, DesFileName As String
        ' These factors map form pixel positions onto PDF page coordinates. A box at X=400 and
        ' Y=300 lands at 290 and 213.
        Dim scaleX As Single = 0.725
        Dim scaleY As Single = 0.71
        Dim rFont As New Font("SimSun", 11)
        Dim titleFont As New Font("SimSun", 9)

        ActPrint.Focus()
        Me.C1PictureBox1.Focus()

        ' Clearing the document first keeps pages from an earlier print out of the new PDF.
        C1PdfDocument1.Clear()
        RepTitle = g_strMyCompanyID & "_DE_hw3_18"
        DesFileName = g_strDatabasePath & g_strMyCompanyID & "\TaxPrint\" & RepTitle & ".pdf"
        RE = C1PdfDocument1.PageRectangle
        sFormat = New StringFormat
        Try
            Dim b1 As Image = My.Resources.HI_hw3_18
            ' The form image fills the whole page and is drawn first, so the text is drawn over
            ' it.
            C1PdfDocument1.DrawImage(b1, C1PdfDocument1.PageRectangle)
            sFormat.LineAlignment = StringAlignment.Center
            sFormat.Alignment = StringAlignment.Near

            ' Text fields use a 1000-wide, 25-high box with left-aligned, vertically centred text.
            ' Only X and Y change per field.
            RE = New RectangleF(offsetX, offsetY, 1000, 25)
            RE.Y = offsetY + (TextBox1.Location.Y * scaleY)
            RE.X = offsetX + (TextBox1.Location.X * scaleX)
            C1PdfDocument1.DrawString(TextBox1.Text, rFont, Brushes.Black, RE, sFormat)

            RE.X = offsetX + (TextBox2.Location.X * scaleX)
            RE.Y = offsetY + (TextBox2.Location.Y * scaleY)
            C1PdfDocument1.DrawString(TextBox2.Text, rFont, Brushes.Black, RE, sFormat)

            RE.X = offsetX + (TextBox3.Location.X * scaleX)
            RE.Y = offsetY + (TextBox3.Location.Y * scaleY)
            C1PdfDocument1.DrawString(TextBox3.Text.ToUpper.Replace("-", ""), rFont, Brushes.Black, RE, sFormat)

            ' TextBox4 keeps the Y of TextBox3, so both print on the same row.
            RE.X = offsetX + (TextBox4.Location.X * scaleX)
            C1PdfDocument1.DrawString(TextBox4.Text, rFont, Brushes.Black, RE, sFormat)

            RE.X = offsetX + (TextBox5.Location.X * scaleX)
            RE.Y = offsetY + (TextBox5.Location.Y * scaleY)
            C1PdfDocument1.DrawString(TextBox5.Text, rFont, Brushes.Black, RE, sFormat)

            ' The "X" mark is drawn only when the box is checked.
            If (CheckBox1.Checked) Then
                RE.Y = offsetY + (CheckBox1.Location.Y * scaleY)
                RE.X = offsetX + (CheckBox1.Location.X * scaleX)
                C1PdfDocument1.DrawString("X", rFont, Brushes.Black, RE, sFormat)
            End If

            RE.X = offsetX + (TextBox18.Location.X * scaleX)
            RE.Y = offsetY + (TextBox18.Location.Y * scaleY)
            C1PdfDocument1.DrawString(TextBox18.Text, rFont, Brushes.Black, RE, sFormat)

            RE.X = offsetX + (TextBox19.Location.X * scaleX)
            RE.Y = offsetY + (TextBox19.Location.Y * scaleY)
            C1PdfDocument1.DrawString(TextBox19.Text, rFont, Brushes.Black, RE, sFormat)

            RE.X = offsetX + (TextBox20.Location.X * scaleX)
            ' TextBox20 reuses the Y of TextBox19.
            C1PdfDocument1.DrawString(TextBox20.Text, rFont, Brushes.Black, RE, sFormat)

            RE.X = offsetX + (TextBox21.Location.X * scaleX)
            RE.Y = offsetY + (TextBox21.Location.Y * scaleY)
            C1PdfDocument1.DrawString(TextBox21.Text, rFont, Brushes.Black, RE, sFormat)

            ' Amounts use an 80-wide, right-aligned box, so each number ends at X+80 whatever its
            ' length.
            RE = New RectangleF(offsetX, offsetY, 80, 25)
            sFormat.Alignment = StringAlignment.Far


            ' X is set once here, so TextBox7 through TextBox17 below line up in this column under
            ' TextBox6.
            RE.X = offsetX + (TextBox6.Location.X * scaleX)
            RE.Y = offsetY + (TextBox6.Location.Y * scaleY)
            ' Double.Parse accepts the comma form, so "20,000.00" prints as "20000.00". Text that
            ' is not a number throws, and the Catch below handles it.
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox6.Text), 2).ToString.Replace(",", ""), rFont, Brushes.Black, RE, sFormat)

            RE.Y = offsetY + (TextBox7.Location.Y * scaleY)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox7.Text), 2).ToString.Replace(",", ""), rFont, Brushes.Black, RE, sFormat)

            RE.Y = offsetY + (TextBox10.Location.Y * scaleY)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox10.Text), 2).ToString.Replace(",", ""), rFont, Brushes.Black, RE, sFormat)

            RE.Y = offsetY + (TextBox11.Location.Y * scaleY)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox11.Text), 2).ToString.Replace(",", ""), rFont, Brushes.Black, RE, sFormat)

            RE.Y = offsetY + (TextBox12.Location.Y * scaleY)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox12.Text), 2).ToString.Replace(",", ""), rFont, Brushes.Black, RE, sFormat)

            RE.Y = offsetY + (TextBox13.Location.Y * scaleY)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox13.Text), 2).ToString.Replace(",", ""), rFont, Brushes.Black, RE, sFormat)

            RE.Y = offsetY + (TextBox16.Location.Y * scaleY)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox16.Text), 2).ToString.Replace(",", ""), rFont, Brushes.Black, RE, sFormat)

            RE.Y = offsetY + (TextBox17.Location.Y * scaleY)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox17.Text), 2).ToString.Replace(",", ""), rFont, Brushes.Black, RE, sFormat)


            ' A second right-aligned column starts here. Two decimals apply, so a rate with more
            ' digits is rounded when printed.
            RE.X = offsetX + (TextBox8.Location.X * scaleX)
            RE.Y = offsetY + (TextBox8.Location.Y * scaleY)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox8.Text), 2).ToString.Replace(",", ""), rFont, Brushes.Black, RE, sFormat)

            RE.Y = offsetY + (TextBox9.Location.Y * scaleY)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox9.Text), 2).ToString.Replace(",", ""), rFont, Brushes.Black, RE, sFormat)

            RE.Y = offsetY + (TextBox14.Location.Y * scaleY)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox14.Text), 2).ToString.Replace(",", ""), rFont, Brushes.Black, RE, sFormat)

            RE.Y = offsetY + (TextBox15.Location.Y * scaleY)
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox15.Text), 2).ToString.Replace(",", ""), rFont, Brushes.Black, RE, sFormat)

            ' The file is saved before StartAndWaitProcess is called, because the process gets the
            ' file path.
            C1PdfDocument1.Save(DesFileName)
            StartAndWaitProcess(DesFileName)
        Catch ex As Exception
            ' Any drawing, parsing or saving error ends the print, and the exception message is
            ' shown.
            MsgBox("出错啦，错误代码： " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The PDF is deleted on success and on error, so no copy stays in the TaxPrint folder.
            If IO.File.Exists(DesFileName) Then
                My.Computer.FileSystem.DeleteFile(DesFileName)
            End If
        End Try
    End Sub


End Class
