''' <summary>
''' Fills a state quarterly wage tax form on screen and prints it as a PDF. Loading the form fills
''' the text boxes from shared globals and helper lookups: company details, a state ID, and three
''' monthly state wage tax amounts plus their total. The print button reads those same text boxes
''' and their screen positions, so it relies on load having filled them. It lays the values over a
''' full-page form image, saves the PDF to a temporary file, hands it to StartAndWaitProcess, and
''' then deletes the file.
''' </summary>
Friend Class LA_1201
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub LA_1201_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Call RetrieveInfomation()

    End Sub
    Private Sub RetrieveInfomation()
        Dim MyCollection As New Collections.Hashtable
        Dim strYear As String
        Dim strState As String
        Dim strQuarter As String

        Dim dtmFromDate As Date
        Dim dtmToDate As Date

        strYear = g_Year
        strState = g_strState
        strQuarter = g_Quarter
        ' Quarter q starts on month 3q-2, so with g_Quarter "2" the range starts on 1 April.
        dtmFromDate = New Date(Val(strYear), 3 * Val(strQuarter) - 2, 1)
        ' Two months past the start month, forward one month and back one day gives the quarter's
        ' last day: for quarter 2, 1 June becomes 1 July, then 30 June.
        dtmToDate = New Date(dtmFromDate.Year, dtmFromDate.Month + 2, 1).AddMonths(1).AddDays(-1)

        Call RetrieveCompanyInfomation(MyCollection)

        ' The Hashtable is read by integer keys 1, 2, 3, 5, 6 and 7; key 4 is not shown. A key
        ' that is absent from a Hashtable reads as Nothing.
        TextBox1.Text = MyCollection(1)
        TextBox2.Text = MyCollection(2)
        TextBox3.Text = MyCollection(3)
        TextBox4.Text = MyCollection(5)
        TextBox5.Text = MyCollection(6)
        TextBox6.Text = MyCollection(7)

        TextBox7.Text = GetStateID(strState, PR_StateIDType._SWTID)

        ' State Wage Tax
        Dim curTempTaxAmt As Decimal = 0
        Dim curMonthlyTotalAmt As Decimal = 0
        For iIndex As Integer = 1 To 3

            ' Each pass covers calendar month iIndex of g_Year, from its first day to its last,
            ' for example 1 February to 28 or 29 February.
            dtmFromDate = New Date(Val(strYear), iIndex, 1)
            dtmToDate = New Date(dtmFromDate.Year, dtmFromDate.Month, 1).AddMonths(1).AddDays(-1)

            curTempTaxAmt = GetStateDeductionAmountExept1099(dtmFromDate, dtmToDate, g_strState, PR_DeductionDefault._StateWT)
            Select Case (iIndex)
                Case 1
                    ' With zero decimals, FormatNumber rounds and groups digits, so 1234.56 is
                    ' shown as "1,235".
                    TextBox8.Text = FormatNumber(curTempTaxAmt, 0)
                Case 2
                    TextBox9.Text = FormatNumber(curTempTaxAmt, 0)
                Case 3
                    TextBox10.Text = FormatNumber(curTempTaxAmt, 0)
            End Select
            ' The total adds the unrounded amounts. Three months of 0.4 each display as 0, 0 and
            ' 0, but the total 1.2 displays as 1.
            curMonthlyTotalAmt = curMonthlyTotalAmt + curTempTaxAmt
        Next

        TextBox11.Text = FormatNumber(curMonthlyTotalAmt, 0)
        TextBox12.Text = "X"
        ' The second total box copies the formatted text, not the decimal value.
        TextBox13.Text = TextBox11.Text
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click

        Dim strTempFile As String
        Dim strImagePath As String
        Dim MainFont As Font
        Dim NormalFont As Font
        Dim MyRect As RectangleF
        Dim MyFormat As StringFormat

        MainFont = New System.Drawing.Font("Arial", 11)
        NormalFont = New System.Drawing.Font("Arial", 9)

        C1PictureBox1.Focus()
        C1PdfDocument1.Clear()

        strImagePath = g_strDatabasePath + g_strMyCompanyID
        strTempFile = strImagePath + "LA12_01.pdf"

        Dim iLeft As Integer = 0
        Dim iTop As Integer = 0

        ' These factors scale screen positions on the form to PDF page positions; a box at X=200
        ' is drawn at 145.
        Dim dRateX As Single = 0.725
        Dim dRateY As Single = 0.715

        MyRect = C1PdfDocument1.PageRectangle
        MyFormat = New System.Drawing.StringFormat

        Try
            Dim imgHeader As Image
            imgHeader = My.Resources.LA_1201_1QTR
            ' The background image is drawn first over the whole page, so the text drawn later
            ' sits on top of it.
            C1PdfDocument1.DrawImage(imgHeader, C1PdfDocument1.PageRectangle)

            MyFormat.LineAlignment = StringAlignment.Center
            MyFormat.Alignment = StringAlignment.Near

            ' The band is 1000 wide and 25 tall. Centered line alignment places each string
            ' vertically in the middle of the 25-unit band that starts at the scaled Y.
            MyRect = New RectangleF(iLeft, iTop, 1000, 25)

            MyRect.Y = iTop + Me.TextBox7.Location.Y * dRateY
            MyRect.X = iLeft + Me.TextBox7.Location.X * dRateX

            C1PdfDocument1.DrawString(TextBox7.Text, MainFont, Brushes.Black, MyRect, MyFormat)

            MyRect.Y = iTop + Me.TextBox1.Location.Y * dRateY
            MyRect.X = iLeft + Me.TextBox1.Location.X * dRateX

            ' Only the first 25 characters of each address line are printed.
            C1PdfDocument1.DrawString(Mid(TextBox1.Text, 1, 25), NormalFont, Brushes.Black, MyRect, MyFormat)

            ' TextBox2 and TextBox3 keep the X of TextBox1 and change only the row.
            MyRect.Y = iTop + Me.TextBox2.Location.Y * dRateY
            C1PdfDocument1.DrawString(Mid(TextBox2.Text, 1, 25), NormalFont, Brushes.Black, MyRect, MyFormat)

            MyRect.Y = iTop + Me.TextBox3.Location.Y * dRateY
            C1PdfDocument1.DrawString(Mid(TextBox3.Text, 1, 25), NormalFont, Brushes.Black, MyRect, MyFormat)

            MyRect.Y = iTop + Me.TextBox4.Location.Y * dRateY
            MyRect.X = iLeft + Me.TextBox4.Location.X * dRateX

            C1PdfDocument1.DrawString(TextBox4.Text, MainFont, Brushes.Black, MyRect, MyFormat)

            MyRect.X = iLeft + Me.TextBox5.Location.X * dRateX
            C1PdfDocument1.DrawString(TextBox5.Text, MainFont, Brushes.Black, MyRect, MyFormat)

            MyRect.X = iLeft + Me.TextBox6.Location.X * dRateX
            C1PdfDocument1.DrawString(TextBox6.Text, MainFont, Brushes.Black, MyRect, MyFormat)

            ' For print the total and monthly amount
            MyRect = New RectangleF(iLeft, iTop, 120, 25)
            MyFormat.Alignment = StringAlignment.Far


            MyRect.X = iLeft + Me.TextBox8.Location.X * dRateX
            MyRect.Y = iTop + Me.TextBox8.Location.Y * dRateY
            ' Every amount field below is drawn only when TextBox8 is not empty, whatever its own
            ' content is.
            If TextBox8.Text.Length > 0 Then
                C1PdfDocument1.DrawString(TextBox8.Text, MainFont, Brushes.Black, MyRect, MyFormat)
            End If

            MyRect.Y = iTop + Me.TextBox9.Location.Y * dRateY
            If TextBox8.Text.Length > 0 Then
                C1PdfDocument1.DrawString(TextBox9.Text, MainFont, Brushes.Black, MyRect, MyFormat)
            End If

            MyRect.Y = iTop + Me.TextBox10.Location.Y * dRateY
            If TextBox8.Text.Length > 0 Then
                C1PdfDocument1.DrawString(TextBox10.Text, MainFont, Brushes.Black, MyRect, MyFormat)
            End If

            MyRect.Y = iTop + Me.TextBox11.Location.Y * dRateY
            If TextBox8.Text.Length > 0 Then
                C1PdfDocument1.DrawString(TextBox11.Text, MainFont, Brushes.Black, MyRect, MyFormat)
            End If

            MyRect.X = iLeft + Me.TextBox12.Location.X * dRateX
            MyRect.Y = iTop + Me.TextBox12.Location.Y * dRateY
            If TextBox8.Text.Length > 0 Then
                C1PdfDocument1.DrawString(TextBox12.Text, MainFont, Brushes.Black, MyRect, MyFormat)
            End If

            MyRect.Y = iTop + Me.TextBox13.Location.Y * dRateY
            If TextBox8.Text.Length > 0 Then
                C1PdfDocument1.DrawString(TextBox13.Text, MainFont, Brushes.Black, MyRect, MyFormat)
            End If

            MyRect.Y = iTop + Me.TextBox14.Location.Y * dRateY
            If TextBox8.Text.Length > 0 Then
                C1PdfDocument1.DrawString(TextBox14.Text, MainFont, Brushes.Black, MyRect, MyFormat)
            End If

            ' Save writes the file that the Finally block later deletes.
            C1PdfDocument1.Save(strTempFile)

            StartAndWaitProcess(strTempFile)

        Catch ex As Exception
            MsgBox("Can not create temporary file. because, " + ex.Message, vbExclamation, g_MSGText)
        Finally
            ' The Finally block runs after a normal finish and after an error alike. The existence
            ' check skips the delete when Save never wrote the file.
            If System.IO.File.Exists(strTempFile) Then
                My.Computer.FileSystem.DeleteFile(strTempFile)
            End If
        End Try

    End Sub


End Class
