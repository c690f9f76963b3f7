' Shows a quarter's data for the company in a grid and prints it as a PDF drawn over a background
' image. On load, RetrieveInfomation turns the global year and quarter into a date range, fills
' the header text boxes and lets IL_Schedule_P_Information fill C1FlexGrid1. PrintReport then
' places the header text and grid cells at the scaled screen positions of the form's text boxes,
' 34 rows per page. It saves the PDF, opens it through StartAndWaitProcess, and deletes it
' afterwards.
Imports C1.Win.C1FlexGrid

Partial Class IL_Schedule_P

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub IL_Schedule_P_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveInfomation()

    End Sub

    Private Sub RetrieveInfomation()
        Dim l_DateFrom, l_DateTo As Date
        Dim l_Year, l_Quarter As String

        l_Year = g_Year
        l_Quarter = g_Quarter

        ' The quarter's first month is 3*Q-2, so Q=2 gives April 1. A quarter outside 1–4 makes
        ' the DateTime constructor throw.
        l_DateFrom = New DateTime(Val(l_Year), 3 * Val(l_Quarter) - 2, 1)

        Dim l_DateYesterday As Date = New DateTime(l_DateFrom.Year, l_DateFrom.Month + 2, 1)
        ' DateTo is the last day of the quarter's third month. For Q=2, l_DateYesterday is June 1,
        ' and one month later less a day is June 30. For Q=4, Dec 1 becomes Jan 1 of the next
        ' year, then Dec 31.
        l_DateTo = l_DateYesterday.AddMonths(1).AddDays(-1)


        Dim l_htCompanyInfomation As Hashtable = New Hashtable
        Call RetrieveCompanyInfomation(l_htCompanyInfomation)
        ' TextBox1 takes the value stored under key 1 and TextBox2 the value under key 0. A
        ' missing key yields Nothing, which leaves the box empty.
        TextBox1.Text = l_htCompanyInfomation(1)
        TextBox2.Text = l_htCompanyInfomation(0)

        TextBox3.Text = l_Year & "年 第" & l_Quarter
        IL_Schedule_P_Information(Me.C1FlexGrid1, l_DateFrom, l_DateTo, 0)

    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Call PrintReport()
    End Sub

    Private Sub PrintReport()
        Dim l_sPdfFileName As String
        Dim l_font As New Font(LangTable.L47, 11)
        C1PictureBox1.Focus()
        C1PdfDocument1.Clear()  'don't miss this line, if this is the second time you click the print button

        Dim tpath As String = g_strDatabasePath + g_strMyCompanyID + LangTable.L48
        l_sPdfFileName = tpath + LangTable.L49
        Dim nOffsetX, nOffsetY As Integer
        Dim nFactor1, nFactor2 As Single
        nOffsetX = 0
        nOffsetY = 0
        ' Form coordinates are scaled into PDF page coordinates separately per axis. For example,
        ' a text box at X=400 prints at 400*0.725 = 290.
        nFactor1 = 0.725 '100% scale of monitor is 275
        nFactor2 = 0.71
        Dim oRect As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat()

        Try
            Dim bmp As Drawing.Image = My.Resources.IL_Schedule_P
            C1PdfDocument1.DrawImage(bmp, C1PdfDocument1.PageRectangle)

            '21Sep2015 - Changing to 100% scale of monitor
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            oRect = New RectangleF(nOffsetX, nOffsetY, 1000, 25)

            oRect.Y = nOffsetY + TextBox3.Location.Y * nFactor2
            oRect.X = nOffsetX + TextBox3.Location.X * nFactor1
            C1PdfDocument1.DrawString(TextBox3.Text, l_font, Brushes.Black, oRect, sf)

            oRect.Y = nOffsetY + TextBox1.Location.Y * nFactor2
            oRect.X = nOffsetX + TextBox1.Location.X * nFactor1
            C1PdfDocument1.DrawString(TextBox1.Text, l_font, Brushes.Black, oRect, sf)

            ' TextBox2 reuses the Y just set for TextBox1, so both print on the same line.
            oRect.X = nOffsetX + TextBox2.Location.X * nFactor1
            C1PdfDocument1.DrawString(TextBox2.Text, l_font, Brushes.Black, oRect, sf)
            Dim n_Counter As Integer = 0
            Dim l_HCount As Integer = 16
            Dim l_TopCont As Single = 0

            For indexRow As Integer = 0 To C1FlexGrid1.Rows.Count - 1
                ' After 34 rows a new page starts. The background image and header strings are
                ' redrawn and the row counter resets, so rows restart at the top of the grid area.
                If n_Counter = 34 Then
                    'setting number of page to print
                    C1PdfDocument1.NewPage()

                    C1PdfDocument1.DrawImage(bmp, C1PdfDocument1.PageRectangle)

                    '21Sep2015 - Changing to 100% scale of monitor
                    oRect = New RectangleF(nOffsetX, nOffsetY, 1000, 25)
                    sf.LineAlignment = StringAlignment.Center
                    sf.Alignment = StringAlignment.Near

                    oRect.Y = nOffsetY + TextBox3.Location.Y * nFactor2
                    oRect.X = nOffsetX + TextBox3.Location.X * nFactor1
                    C1PdfDocument1.DrawString(TextBox3.Text, l_font, Brushes.Black, oRect, sf)

                    oRect.Y = nOffsetY + TextBox1.Location.Y * nFactor2
                    oRect.X = nOffsetX + TextBox1.Location.X * nFactor1
                    C1PdfDocument1.DrawString(TextBox1.Text, l_font, Brushes.Black, oRect, sf)

                    oRect.X = nOffsetX + TextBox2.Location.X * nFactor1
                    C1PdfDocument1.DrawString(TextBox2.Text, l_font, Brushes.Black, oRect, sf)
                    n_Counter = 0
                    l_TopCont = 0
                End If

                oRect = New RectangleF(nOffsetX, nOffsetY, 1000, 25)
                sf.LineAlignment = StringAlignment.Center
                sf.Alignment = StringAlignment.Near
                ' Each row sits 16 units below the previous one, measured from TextBox4's scaled
                ' Y. The fourth row on a page (n_Counter=3) is 48 units down.
                oRect.Y = nOffsetY + TextBox4.Location.Y * nFactor2 + l_HCount * n_Counter
                oRect.X = nOffsetX + TextBox4.Location.X * nFactor1
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(indexRow, 1).ToString, l_font, Brushes.Black, oRect, sf)

                ' IL_Schedule_P_Information leaves this cell empty when the employee has no value
                ' for it; it prints blank.
                oRect.X = nOffsetX + TextBox5.Location.X * nFactor1
                ' Every ":00" in the text is removed, so "8:00" prints as "8".
                C1PdfDocument1.DrawString(Convert.ToString(C1FlexGrid1.Item(indexRow, 2)).Replace(":00", ""), l_font, Brushes.Black, oRect, sf)

                ' The narrower 90-wide box with Far alignment right-aligns the numbers against a
                ' right edge 90 units past the column's X.
                oRect = New RectangleF(nOffsetX, nOffsetY, 90, 25)
                sf.Alignment = StringAlignment.Far
                oRect.Y = nOffsetY + TextBox6.Location.Y * nFactor2 + l_HCount * n_Counter
                oRect.X = nOffsetX + TextBox6.Location.X * nFactor1
                ' Values are formatted to two decimals and a trailing ".00" is dropped. So 12
                ' becomes "12.00" and then "12", while 12.5 stays "12.50".
                C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1.Item(indexRow, 3), 2).ToString.Replace(".00", ""), l_font, Brushes.Black, oRect, sf)

                oRect.X = nOffsetX + TextBox7.Location.X * nFactor1
                C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1.Item(indexRow, 4), 2).ToString.Replace(".00", ""), l_font, Brushes.Black, oRect, sf)

                n_Counter = n_Counter + 1

            Next indexRow
            ' The file is saved before being opened. The Finally block removes it after
            ' StartAndWaitProcess returns, and also when any step in the Try fails.
            C1PdfDocument1.Save(l_sPdfFileName)

            Call StartAndWaitProcess(l_sPdfFileName)
        Catch ee As Exception
            ' Any drawing, saving or opening error is reported in a message box instead of being
            ' raised to the caller.
            MsgBox(LangTable.L50 & ee.Message, vbExclamation, g_MSGText)
        Finally
            If System.IO.File.Exists(l_sPdfFileName) Then
                My.Computer.FileSystem.DeleteFile(l_sPdfFileName)
            End If
        End Try
    End Sub
End Class
