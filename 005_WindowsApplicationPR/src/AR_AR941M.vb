' Builds a monthly state withholding return form. On load it shows the year and company details,
' and each month chosen in ComboBox1 recomputes the period, due date, withheld and deposited tax,
' and a payment line. Printing draws the text boxes over a background image in a PDF, scaling each
' box's screen position by fixed factors. It then saves the PDF to a temporary file in the
' company's database folder, opens it and deletes it. Company details must be loaded before the
' first month is selected, because the calculation reads TextBox2.
Imports C1.C1Pdf
Imports System.IO

Friend Class AR_AR941M

    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub AR_AR941M_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        '-----Retrieve Company InforMa
        RetrieveInfomation()

        ' The list position becomes the month number (index 0 is month 1), so listMonth must start
        ' with January.
        For Each row In listMonth
            ComboBox1.Items.Add(row)
        Next

        ' Setting the index raises SelectedIndexChanged, which runs CalculateReport for the first
        ' time.
        ComboBox1.SelectedIndex = 0
    End Sub
    Private Sub RetrieveInfomation()
        Dim iInfo As New Hashtable

        TextBox1.Text = g_Year
        RetrieveCompanyInfomation(iInfo)
        ' The "MA" suffix is removed again by CalculateReport when it builds the payment line.
        TextBox2.Text = iInfo(eNumCompanyInfoColumns.eFederalID) & "MA"
        TextBox6.Text = iInfo(eNumCompanyInfoColumns.eBusinessName)
        TextBox7.Text = iInfo(eNumCompanyInfoColumns.eAddress1)
        ' When the second address line is empty, the first address line fills both lines.
        If iInfo(eNumCompanyInfoColumns.eAddress2).ToString.Length > 0 Then
            TextBox8.Text = iInfo(eNumCompanyInfoColumns.eAddress2)
        Else
            TextBox8.Text = iInfo(eNumCompanyInfoColumns.eAddress1)
        End If
        TextBox9.Text = iInfo(eNumCompanyInfoColumns.eCity) & ", " & _
                        iInfo(eNumCompanyInfoColumns.eState) & "  " & _
                        iInfo(eNumCompanyInfoColumns.eZip)

        TextBox12.Text = Now.ToShortDateString
        TextBox13.Text = iInfo(eNumCompanyInfoColumns.eContactPerson)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        CalculateReport()
    End Sub

    Private Sub CalculateReport()
        ' Pads single-digit months with a zero, so index 2 gives "03 - " and index 11 gives "12 -
        ' ", followed by the year.
        If ComboBox1.SelectedIndex >= 9 Then
            TextBox3.Text = (ComboBox1.SelectedIndex + 1).ToString & " - " & g_Year
        Else
            TextBox3.Text = "0" & (ComboBox1.SelectedIndex + 1).ToString & " - " & g_Year
        End If

        Dim dtDateFrom, dtDateTo, dtDueDate As Date
        Dim dTax As Decimal = 0

        dtDateFrom = New Date(g_Year, ComboBox1.SelectedIndex + 1, 1)
        ' The period ends on the first of the next month minus one day, so February ends on the
        ' 28th or 29th depending on the year.
        dtDateTo = New Date(g_Year, ComboBox1.SelectedIndex + 1, 1).AddMonths(1).AddDays(-1)
        ' The due date is the 15th of the following month, and December rolls into January of the
        ' next year.
        dtDueDate = New Date(g_Year, ComboBox1.SelectedIndex + 1, 1).AddMonths(1).AddDays(14)

        TextBox4.Text = dtDueDate.ToShortDateString

        ' The tax withheld in the period is shown on its own line, before dTax is reused for
        ' deposits.
        dTax = GetStateDeductionAmountExept1099(dtDateFrom, dtDateTo, g_strState, PR_DeductionDefault._StateWT)
        TextBox10.Text = FormatNumber(dTax, 2)

        dTax = GetTaxesDepositPaid(g_Year, dtDateFrom, dtDateTo, PR_Subject._SWT, "", 0)
        TextBox11.Text = FormatNumber(dTax, 2)

        ' The payment line joins the ID without "MA", the period as month then year with no
        ' separator, and the deposits-paid amount in cents padded to eight digits. For example,
        ' 1234.56 becomes "00123456".
        TextBox5.Text = "CheckNumber MAKE CHECKS PAYABLE TO: " & TextBox2.Text.Replace("MA", "") & TextBox3.Text.Replace(" - ", "") & Format(dTax * 100, "00000000")
    End Sub

    Private Sub ActPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Dim herderFont As Font = New Font("Arial Narrow", 11)
        Dim herderFont1 As Font = New Font("Arial Narrow", 14)
        Dim smallFont As Font = New Font("Arial Narrow", 9)
        Dim hugeFont As Font = New Font("Arial Narrow", 12)

        C1PictureBox1.Focus()
        C1PdfDocument1.Clear()

        Dim strDBPath As String = g_strDatabasePath & g_strMyCompanyID & "\"
        Dim strFilePath As String = strDBPath & "941SJTemp.pdf"
        Const TopMargin As Integer = 0
        Const leftMargin As Integer = 0
        ' These factors convert form pixel positions into page coordinates, so moving a text box
        ' on the form moves its printed text.
        Dim pageWidthFactor As Single = 0.725
        Dim pageHeightFactor As Single = 0.715
        Dim rc As RectangleF = C1PdfDocument1.PageRectangle

        Dim strFormat As New StringFormat
        Dim img As Image = Nothing

        Try
            img = My.Resources.AR941M
            ' The background is drawn first so that the text drawn afterwards appears on top of
            ' it.
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            With strFormat
                .LineAlignment = StringAlignment.Center
                .Alignment = StringAlignment.Near
            End With

            ' Text fields use a wide rectangle, left-aligned and vertically centred on each box's
            ' scaled position.
            rc = New RectangleF(leftMargin, TopMargin, 1000, 25)

            rc.Y = TopMargin + (TextBox1.Location.Y) * pageHeightFactor
            rc.X = leftMargin + (TextBox1.Location.X) * pageWidthFactor
            C1PdfDocument1.DrawString(TextBox1.Text, herderFont1, Brushes.Black, rc, strFormat)

            rc.Y = TopMargin + (TextBox12.Location.Y) * pageHeightFactor
            rc.X = leftMargin + (TextBox12.Location.X) * pageWidthFactor
            C1PdfDocument1.DrawString(TextBox12.Text, herderFont, Brushes.Black, rc, strFormat)

            ' The contact name shares the date's vertical position, and only X changes.
            rc.X = leftMargin + (TextBox13.Location.X) * pageWidthFactor
            C1PdfDocument1.DrawString(TextBox13.Text, herderFont, Brushes.Black, rc, strFormat)

            rc.Y = TopMargin + (TextBox2.Location.Y) * pageHeightFactor
            rc.X = leftMargin + (TextBox2.Location.X) * pageWidthFactor
            C1PdfDocument1.DrawString(TextBox2.Text, herderFont, Brushes.Black, rc, strFormat)

            rc.X = leftMargin + (TextBox3.Location.X) * pageWidthFactor
            C1PdfDocument1.DrawString(TextBox3.Text, herderFont, Brushes.Black, rc, strFormat)

            rc.X = leftMargin + (TextBox4.Location.X) * pageWidthFactor
            C1PdfDocument1.DrawString(TextBox4.Text, herderFont, Brushes.Black, rc, strFormat)

            rc.X = leftMargin + (TextBox6.Location.X) * pageWidthFactor
            rc.Y = TopMargin + (TextBox6.Location.Y) * pageHeightFactor
            C1PdfDocument1.DrawString(TextBox6.Text, herderFont, Brushes.Black, rc, strFormat)

            rc.Y = TopMargin + (TextBox7.Location.Y) * pageHeightFactor
            C1PdfDocument1.DrawString(TextBox7.Text, herderFont, Brushes.Black, rc, strFormat)

            rc.Y = TopMargin + (TextBox8.Location.Y) * pageHeightFactor
            C1PdfDocument1.DrawString(TextBox8.Text, herderFont, Brushes.Black, rc, strFormat)

            rc.Y = TopMargin + (TextBox9.Location.Y) * pageHeightFactor
            C1PdfDocument1.DrawString(TextBox9.Text, herderFont, Brushes.Black, rc, strFormat)

            rc.Y = TopMargin + (TextBox5.Location.Y) * pageHeightFactor
            rc.X = leftMargin + (TextBox5.Location.X) * pageWidthFactor
            C1PdfDocument1.DrawString(TextBox5.Text, hugeFont, Brushes.Black, rc, strFormat)

            ' Amounts use a narrower, right-aligned rectangle so their right edges line up in a
            ' column.
            rc = New RectangleF(leftMargin, TopMargin, 100, 25)
            strFormat.Alignment = StringAlignment.Far

            rc.X = leftMargin + (TextBox10.Location.X) * pageWidthFactor
            rc.Y = TopMargin + (TextBox10.Location.Y) * pageHeightFactor
            ' Each amount is parsed back from its formatted text and formatted again. A parse
            ' failure goes to the Catch block as a message box.
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox10.Text), 2), herderFont, Brushes.Black, rc, strFormat)

            rc.Y = TopMargin + (TextBox11.Location.Y) * pageHeightFactor
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox11.Text), 2), herderFont, Brushes.Black, rc, strFormat)

            ' The PDF is written to the company folder and then opened, and the file is deleted
            ' once the call returns.
            C1PdfDocument1.Save(strFilePath)
            StartAndWaitProcess(strFilePath)
        Catch ex As Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs on success and on error, so the temporary PDF does not stay in the database
            ' folder.
            If File.Exists(strFilePath) Then
                My.Computer.FileSystem.DeleteFile(strFilePath)
            End If
            ' Releases the resource image and all four fonts, including the small font, which is
            ' never drawn.
            If img IsNot Nothing Then img.Dispose()
            herderFont.Dispose()
            herderFont1.Dispose()
            smallFont.Dispose()
            hugeFont.Dispose()
        End Try

    End Sub
End Class
