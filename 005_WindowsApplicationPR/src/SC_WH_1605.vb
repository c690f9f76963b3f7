' Fills in and prints a quarterly state withholding return form. On load, the quarter box matching
' g_Quarter is ticked, and RetrieveInfomation fills the text boxes with the company details, the
' state ID, the year, the quarter's withheld liability and deposits paid, the resulting over- or
' underpayment, and the preparer details. Printing runs PrintPage, which stretches the form image
' over a C1 PDF page and draws each control's text at that control's on-screen position scaled to
' the page. ActPrint_Click then saves the PDF, opens it, and afterwards deletes the file and frees
' the drawing resources. The printout reflects whatever the user has since edited in the boxes.
Imports C1.C1Pdf

Partial Class SC_WH_1605

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub SC_WH_1605_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle

        ''display infomation
        Select Case g_Quarter
            ' Only quarters 1 to 3 tick a box; any other g_Quarter value, 4 included, leaves all
            ' three unticked.
            Case 1
                Me.CheckBox4.Checked = True
            Case 2
                Me.CheckBox5.Checked = True
            Case 3
                Me.CheckBox6.Checked = True
        End Select


        'retrieve infomation
        RetrieveInfomation()

    End Sub


    Private Sub RetrieveInfomation()

        ''this state
        Dim state As String
        state = g_strState

        ''company information
        Dim year, quarter As String
        year = g_Year
        quarter = g_Quarter

        Dim Sdate As Date
        Dim Edate As Date

        ' The first month of quarter q is 3q-2, so quarter 2 gives April 1. A year or quarter that
        ' Val reads as 0, such as an empty string, gives a month outside 1 to 12, and the Date
        ' constructor throws.
        Sdate = New Date(Val(year), (3 * Val(quarter) - 2), 1)
        ' d is the first day of the quarter's last month, and one month on less one day is its
        ' last day: for quarter 2, June 1 plus one month is July 1, minus one day is June 30.
        Dim d As Date = New Date(Sdate.Year, Sdate.Month + 2, 1)
        Edate = d.AddMonths(1).AddDays(-1)


        Dim tblCompany As New Hashtable
        RetrieveCompanyInfomation(tblCompany)
        ' The company table is read by the integer keys 0 to 7 that RetrieveCompanyInfomation
        ' fills; keys 5, 6 and 7 are joined into the single city, state and zip line.
        Me.TextBox7.Text = tblCompany(0)
        Me.TextBox1.Text = tblCompany(1)
        Me.TextBox2.Text = tblCompany(2)
        Me.TextBox3.Text = tblCompany(3)
        Me.TextBox4.Text = tblCompany(4)
        Me.TextBox5.Text = tblCompany(5) & ", " & tblCompany(6) & "   " & tblCompany(7)
        Me.TextBox6.Text = GetStateID(state, PR_StateIDType._SWTID)
        Me.TextBox8.Text = year


        ''line 1
        Dim liability As Decimal = 0
        ' The liability is the state withholding deducted between Sdate and Edate for g_strState,
        ' as returned by GetStateDeductionAmountExept1099; the returned value is converted to
        ' Decimal so it can be compared exactly with the deposits.
        liability = Convert.ToDecimal(GetStateDeductionAmountExept1099(Sdate, Edate, g_strState, PR_DeductionDefault._StateWT))
        Me.TextBox10.Text = FormatNumber(liability, 2)

        Dim paid As Decimal = 0
        paid = Convert.ToDecimal(GetTaxesDepositPaid(g_Year, Sdate, Edate, PR_Subject._SWT, state, 0))
        Me.TextBox11.Text = FormatNumber(paid, 2)

        ' Only one of the two result boxes is filled. For example, liability 500 and paid 300 put
        ' 200.00 in TextBox13 and TextBox17, while paid 500 and liability 300 put 200.00 in
        ' TextBox12. PrintPage skips whichever box stays empty.
        If paid >= liability Then
            Me.TextBox12.Text = FormatNumber(paid - liability, 2)

        Else
            Me.TextBox13.Text = FormatNumber(liability - paid, 2)
            Me.TextBox17.Text = Me.TextBox13.Text
        End If

        Me.TextBox14.Text = "99.99"
        Me.TextBox15.Text = "99.9"
        Me.TextBox16.Text = "123,456,789.99"

        Dim tblPreparer As New Hashtable
        RetrievePreparerInformation(tblPreparer)
        Me.TextBox18.Text = tblPreparer(13)
        Me.TextBox19.Text = tblPreparer(16)
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click

        ' Clearing before drawing keeps pages from an earlier print out of this document.
        Me.C1PdfDocument1.Clear()

        ' The PDF is written to a fixed name inside the current company's folder under the
        ' database path, so each print overwrites the last one.
        Dim FilePath As String = g_strDatabasePath & g_strMyCompanyID & "\SC_WH_1605.pdf"

        Try
            PrintPage()

            ' 儲存文件並等待結束
            C1PdfDocument1.Save(FilePath)

            StartAndWaitProcess(FilePath)

        Catch ex As Exception
            ' Failures from drawing, saving or opening are reported here; this includes a
            ' FormatException from PrintPage when a user has typed non-numeric text into an amount
            ' box.
            MsgBox("Print Error/檔案輸出錯誤" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The Finally block runs on success and on failure, so the PDF file never stays on
            ' disk and the document and drawing resources are released in both cases.
            If IO.File.Exists(FilePath) Then My.Computer.FileSystem.DeleteFile(FilePath)
            Me.C1PdfDocument1.Clear()
            DisposePrintResources(m_PrintResources)
        End Try

    End Sub

    ' The fonts, format and form image the page draws with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)

    Private Sub PrintPage()

        Dim ff As New Font("微軟正黑體", 11)
        Dim ff2 As New Font("微軟正黑體", 12)
        Dim Rect As RectangleF
        Dim StrFormat As StringFormat ' 指定文字對齊與分行

        Dim page_x As Integer = 0
        Dim page_y As Integer = 0

        ' --定位參數設定:與A4紙定位不同,以下為自行修改比例

        Dim Hbit_x As Single = 0.725 ' 紙張比例X軸
        Dim hbit_y As Single = 0.712 ' 紙張比例Y軸

        Rect = Me.C1PdfDocument1.PageRectangle
        StrFormat = New StringFormat()
        Dim ic As Image = Nothing

        Try

            ' Load the VB image
            ic = My.Resources.SC_WH_1605

            ' Paint and resize image to page size
            C1PdfDocument1.DrawImage(ic, C1PdfDocument1.PageRectangle)
            ' Text fields share one rectangle 1000 wide and 25 high, vertically centred and
            ' left-aligned; each field only moves its X and Y.
            Rect = New RectangleF(page_x, page_y, 1000, 25)
            StrFormat.LineAlignment = StringAlignment.Center ' 垂直對齊
            StrFormat.Alignment = StringAlignment.Near ' 水平對齊
            '' PCN
            Rect.Y = page_y + (Me.TextBox9.Location.Y * hbit_y)
            Rect.X = page_x + (Me.TextBox9.Location.X * Hbit_x)
            C1PdfDocument1.DrawString(Me.TextBox9.Text, ff, Brushes.Black, Rect, StrFormat)


            ''State ID
            Rect.X = page_x + (Me.TextBox6.Location.X * Hbit_x)
            Rect.Y = page_y + (Me.TextBox6.Location.Y * hbit_y)
            C1PdfDocument1.DrawString(Me.TextBox6.Text, ff, Brushes.Black, Rect, StrFormat)

            ''Name of State
            Rect.Y = page_y + (Me.TextBox7.Location.Y * hbit_y)
            Rect.X = page_x + (Me.TextBox7.Location.X * Hbit_x)
            C1PdfDocument1.DrawString(Me.TextBox7.Text, ff, Brushes.Black, Rect, StrFormat)

            ''Quarter of year
            If Me.CheckBox1.Checked Then
                ' Quarter marks are raised 10 units above the scaled position to sit inside the
                ' printed box.
                Rect.Y = page_y + (Me.CheckBox1.Location.Y * hbit_y) - 10
                Rect.X = page_x + (Me.CheckBox1.Location.X * Hbit_x)
                C1PdfDocument1.DrawString("1", ff, Brushes.Black, Rect, StrFormat)
            End If
            If Me.CheckBox2.Checked Then
                Rect.Y = page_y + (Me.CheckBox2.Location.Y * hbit_y) - 10
                Rect.X = page_x + (Me.CheckBox2.Location.X * Hbit_x)
                C1PdfDocument1.DrawString("2", ff, Brushes.Black, Rect, StrFormat)
            End If
            If Me.CheckBox3.Checked Then
                Rect.Y = page_y + (Me.CheckBox3.Location.Y * hbit_y) - 10
                Rect.X = page_x + (Me.CheckBox3.Location.X * Hbit_x)
                C1PdfDocument1.DrawString("3", ff, Brushes.Black, Rect, StrFormat)
            End If
            If Me.CheckBox4.Checked Then
                Rect.Y = page_y + (Me.CheckBox4.Location.Y * hbit_y) - 10
                Rect.X = page_x + (Me.CheckBox4.Location.X * Hbit_x)
                ' CheckBox4 to CheckBox6 are the quarter 1 to 3 boxes; each is marked with an X.
                C1PdfDocument1.DrawString("X", ff, Brushes.Black, Rect, StrFormat)
            End If
            If Me.CheckBox5.Checked Then
                Rect.Y = page_y + (Me.CheckBox5.Location.Y * hbit_y) - 10
                Rect.X = page_x + (Me.CheckBox5.Location.X * Hbit_x)
                C1PdfDocument1.DrawString("X", ff, Brushes.Black, Rect, StrFormat)
            End If
            If Me.CheckBox6.Checked Then
                Rect.Y = page_y + (Me.CheckBox6.Location.Y * hbit_y) - 10
                Rect.X = page_x + (Me.CheckBox6.Location.X * Hbit_x)
                C1PdfDocument1.DrawString("X", ff, Brushes.Black, Rect, StrFormat)
            End If

            ''Year
            Rect.X = page_x + (Me.TextBox8.Location.X * Hbit_x)
            Rect.Y = page_y + (Me.TextBox8.Location.Y * hbit_y)
            C1PdfDocument1.DrawString(Me.TextBox8.Text, ff, Brushes.Black, Rect, StrFormat)

            ''Company ID
            Rect.X = page_x + (Me.TextBox1.Location.X * Hbit_x)
            Rect.Y = page_y + (Me.TextBox1.Location.Y * hbit_y)
            C1PdfDocument1.DrawString(Me.TextBox1.Text, ff, Brushes.Black, Rect, StrFormat)

            ''company name
            Rect.Y = page_y + (Me.TextBox2.Location.Y * hbit_y)
            C1PdfDocument1.DrawString(Me.TextBox2.Text, ff, Brushes.Black, Rect, StrFormat)

            ''address
            Rect.Y = page_y + (Me.TextBox3.Location.Y * hbit_y)
            C1PdfDocument1.DrawString(Me.TextBox3.Text, ff, Brushes.Black, Rect, StrFormat)

            ''address
            Rect.Y = page_y + (Me.TextBox4.Location.Y * hbit_y)
            C1PdfDocument1.DrawString(Me.TextBox4.Text, ff, Brushes.Black, Rect, StrFormat)

            ''city state zipcode
            Rect.Y = page_y + (Me.TextBox5.Location.Y * hbit_y)
            C1PdfDocument1.DrawString(Me.TextBox5.Text, ff, Brushes.Black, Rect, StrFormat)


            ''line7
            If Me.CheckBox7.Checked Then
                Rect.Y = page_y + (Me.CheckBox7.Location.Y * hbit_y) - 5
                Rect.X = page_x + (Me.CheckBox7.Location.X * Hbit_x)
                C1PdfDocument1.DrawString("X", ff, Brushes.Black, Rect, StrFormat)
            End If

            ''line 8
            If Me.CheckBox8.Checked Then
                Rect.Y = page_y + (Me.CheckBox8.Location.Y * hbit_y) - 5
                Rect.X = page_x + (Me.CheckBox8.Location.X * Hbit_x)
                C1PdfDocument1.DrawString("X", ff, Brushes.Black, Rect, StrFormat)
            End If

            ''Preparer
            Rect.Y = page_y + (Me.TextBox18.Location.Y * hbit_y)
            Rect.X = page_x + (Me.TextBox18.Location.X * Hbit_x)
            C1PdfDocument1.DrawString(Me.TextBox18.Text, ff, Brushes.Black, Rect, StrFormat)

            ''Title
            Rect.Y = page_y + (Me.TextBox19.Location.Y * hbit_y)
            Rect.X = page_x + (Me.TextBox19.Location.X * Hbit_x)
            C1PdfDocument1.DrawString(Me.TextBox19.Text, ff, Brushes.Black, Rect, StrFormat)

            ''Preparer's SS number
            Rect.Y = page_y + (Me.TextBox20.Location.Y * hbit_y)
            Rect.X = page_x + (Me.TextBox20.Location.X * Hbit_x)
            C1PdfDocument1.DrawString(Me.TextBox20.Text, ff, Brushes.Black, Rect, StrFormat)

            ''Paid preparers EIN or PTIN
            Rect.Y = page_y + (Me.TextBox21.Location.Y * hbit_y)
            Rect.X = page_x + (Me.TextBox21.Location.X * Hbit_x)
            C1PdfDocument1.DrawString(Me.TextBox21.Text, ff, Brushes.Black, Rect, StrFormat)

            ''telephone
            Rect.Y = page_y + (Me.TextBox22.Location.Y * hbit_y)
            Rect.X = page_x + (Me.TextBox22.Location.X * Hbit_x)
            C1PdfDocument1.DrawString(Me.TextBox22.Text, ff, Brushes.Black, Rect, StrFormat)

            ''date
            Rect.Y = page_y + (Me.TextBox23.Location.Y * hbit_y)
            Rect.X = page_x + (Me.TextBox23.Location.X * Hbit_x)
            C1PdfDocument1.DrawString(Me.TextBox23.Text, ff, Brushes.Black, Rect, StrFormat)

            ''email address
            Rect.Y = page_y + (Me.TextBox24.Location.Y * hbit_y)
            Rect.X = page_x + (Me.TextBox24.Location.X * Hbit_x)
            C1PdfDocument1.DrawString(Me.TextBox24.Text, ff, Brushes.Black, Rect, StrFormat)

            ' Amounts are right-aligned in a 125-wide rectangle, so each one ends at its box's
            ' scaled X plus 125.
            Rect = New RectangleF(page_x, page_y, 125, 25)
            StrFormat.Alignment = StringAlignment.Far ' zuo you dui qi

            '' Line 1
            Rect.X = page_x + (Me.TextBox10.Location.X * Hbit_x)
            Rect.Y = page_y + (Me.TextBox10.Location.Y * hbit_y)
            ' The box text is parsed back and re-formatted to two decimals, then its commas are
            ' removed: "1,234.5" prints as "1234.50". Empty boxes are skipped, and non-numeric
            ' text makes Double.Parse throw.
            If Me.TextBox10.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox10.Text), 2).ToString.Replace(",", ""), ff, Brushes.Black, Rect, StrFormat)
            Rect.Y = page_y + (Me.TextBox11.Location.Y * hbit_y)
            If Me.TextBox11.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox11.Text), 2).ToString.Replace(",", ""), ff, Brushes.Black, Rect, StrFormat)
            Rect.Y = page_y + (Me.TextBox12.Location.Y * hbit_y)
            If Me.TextBox12.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox12.Text), 2).ToString.Replace(",", ""), ff, Brushes.Black, Rect, StrFormat)
            Rect.Y = page_y + (Me.TextBox13.Location.Y * hbit_y)
            If Me.TextBox13.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox13.Text), 2).ToString.Replace(",", ""), ff, Brushes.Black, Rect, StrFormat)


            Rect.Y = page_y + (Me.TextBox16.Location.Y * hbit_y)
            If Me.TextBox16.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox16.Text), 2).ToString.Replace(",", ""), ff, Brushes.Black, Rect, StrFormat)
            Rect.Y = page_y + (Me.TextBox17.Location.Y * hbit_y)
            If Me.TextBox17.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox17.Text), 2).ToString.Replace(",", ""), ff, Brushes.Black, Rect, StrFormat)


            '' Line 2
            Rect = New RectangleF(page_x, page_y, 50, 25)
            StrFormat.Alignment = StringAlignment.Far
            Rect.X = page_x + (Me.TextBox14.Location.X * Hbit_x)
            Rect.Y = page_y + (Me.TextBox14.Location.Y * hbit_y)
            If Me.TextBox14.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox14.Text), 2).ToString.Replace(",", ""), ff, Brushes.Black, Rect, StrFormat)

            ' TextBox15 reuses TextBox14's Y and changes only X, so both values print on the same
            ' row.
            Rect.X = page_x + (Me.TextBox15.Location.X * Hbit_x)
            If Me.TextBox15.TextLength > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(Me.TextBox15.Text), 2).ToString.Replace(",", ""), ff, Brushes.Black, Rect, StrFormat)

        Finally
            ' The resources are added in Finally so that they reach DisposePrintResources even
            ' when a draw call throws part way through the page.
            m_PrintResources.AddRange(New IDisposable() {ic, StrFormat, ff, ff2})
        End Try

    End Sub

    Private Sub SC_WH_1605_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Key code 13 is Enter; it is turned into a Tab so that Enter moves focus to the next
        ' control.
        If e.KeyCode = 13 Then
            SendKeys.Send("{Tab}")
        End If
    End Sub
End Class
