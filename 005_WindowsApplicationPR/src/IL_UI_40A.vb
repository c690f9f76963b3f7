''' <summary>
''' Fills a form with company details, the state SUI ID, the quarter's last day and per-employee
''' grid rows for g_Year and g_Quarter, then prints the same values over a background page image as
''' a temporary PDF. On load RetrieveInfomation fills the text boxes and C1FlexGrid1, and
''' PrintReport later reads those controls back, so the form's controls are the only state the two
''' share. Print positions come from each text box's location on the form, scaled to page
''' coordinates, so moving a control in the designer also moves its printed field.
''' </summary>
Class IL_UI_40A

    Private Sub ActCancel_Click(sender As System.Object, e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub IL_UI_40A_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveInfomation()
    End Sub

    ''' <summary>
    ''' Reads the shared year, quarter and state, fills the header boxes and loads the employee
    ''' grid; PrintReport prints whatever this leaves in the controls.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim strState As String = Utility.g_strState
        Dim ht As Hashtable = New Hashtable
        Dim strYear As String = g_Year
        Dim strQuarter As String = g_Quarter
        ' For year 2023, quarter 2, dtPeriodEnd is 2023-04-01 (the quarter's first day),
        ' dtPeriodFrom is 2023-06-01 and dtPeriodTo is 2023-06-30, the quarter's last day; a
        ' quarter outside 1 to 4 gives a month the Date constructor rejects, so it throws.
        Dim dtPeriodEnd As Date = New Date(Val(strYear), 3 * Val(strQuarter) - 2, 1)
        Dim dtPeriodFrom As Date = New Date(dtPeriodEnd.Year, dtPeriodEnd.Month + 2, 1)
        Dim dtPeriodTo As Date = dtPeriodFrom.AddMonths(1).AddDays(-1)
        Dim dtPayDate As Date = New Date(Val(strYear), 3 * Val(strQuarter) - 2, 1)
        dtPayDate = dtPayDate.AddMonths(3) '不支付時改為下一季度最後一天 改為下一月第一天
        ' RetrieveCompanyInfomation fills ht, which is then read by integer keys, and keys 5, 6
        ' and 7 are joined with ", " into one line in TextBox4.
        RetrieveCompanyInfomation(ht)
        TextBox5.Text = GetStateID(strState, PR_StateIDType._SUIID)
        TextBox6.Text = dtPeriodTo.ToShortDateString
        TextBox1.Text = ht(1)
        TextBox2.Text = ht(3)
        TextBox3.Text = ht(4)
        TextBox4.Text = ht(5) & ", " & ht(6) & ", " & ht(7)

        '合計資料
        Dim dblTotalTotal As Decimal = 0
        ' The grid is filled for dtPeriodEnd through dtPeriodTo; whatever dblTotalTotal holds
        ' after the call is shown in TextBox12, and the printed grand total is re-read from that
        ' text.
        IL_AddEmployeeSUIInfo(C1FlexGrid1, dblTotalTotal, dtPeriodEnd, dtPeriodTo)

        TextBox12.Text = FormatNumber(dblTotalTotal, 2)

    End Sub


    Private Sub ActPrint_Click(sender As System.Object, e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub

    Private Sub PrintReport() '自創
        Dim sngTotal As Decimal
        Dim font As New Font("新細明體", 11)
        ' Clearing first discards pages from any earlier print, so repeated clicks start from an
        ' empty document.
        C1PictureBox1.Focus()
        C1PdfDocument1.Clear()
        Dim strPath As String = g_strDatabasePath & g_strMyCompanyID & "\"
        Dim strFilename As String = strPath & "temp.pdf"

        Dim x As Integer = 0
        Dim y As Integer = 0
        ' These factors scale form pixel positions to PDF coordinates; a box at form X 400 prints
        ' at X 290.
        Dim hBuff As Single = 0.725  '設定文字方向橫的位置  左與上
        Dim vBuff As Single = 0.71  '設定文字方向直的位置  左與上
        Dim g As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat '文件書寫定位

        Try


            '設定影印座標
            Dim img As Image = My.Resources.IL_UI_40A
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle) '影印


            sf.LineAlignment = StringAlignment.Center '置中
            sf.Alignment = StringAlignment.Near '靠近數字坐標方向
            ' g and sf are reused for every field, so each block must set the rectangle and
            ' alignment it needs; a 1000-wide box with Near alignment left-aligns text at the
            ' scaled X.
            g = New RectangleF(x, y, 1000, 25) '設置範圍 	Dim g As System.Drawing.RectangleF

            g.Y = y + (TextBox5.Location.Y * vBuff) 'y：起始垂直座標 & 設定y線的位址 ,(TextBox名子.Location.Y * vBuff)
            g.X = x + (TextBox5.Location.X * hBuff) '設定x線的位址 (TextBox名子.Location.X * hBuff)
            C1PdfDocument1.DrawString(TextBox5.Text, font, Brushes.Black, g, sf) '設定字型

            ' TextBox5, 6 and 7 share TextBox5's row, so only X changes here.
            g.X = x + (TextBox6.Location.X * hBuff) '設定x線的位址 (TextBox名子.Location.X * hBuff)
            C1PdfDocument1.DrawString(TextBox6.Text, font, Brushes.Black, g, sf) '設定字型

            g.X = x + (TextBox7.Location.X * hBuff) '設定x線的位址 (TextBox名子.Location.X * hBuff)
            C1PdfDocument1.DrawString(TextBox7.Text, font, Brushes.Black, g, sf) '設定字型


            g.Y = y + (TextBox1.Location.Y * vBuff) 'y：起始垂直座標 & 設定y線的位址 ,(TextBox名子.Location.Y * vBuff)
            g.X = x + (TextBox1.Location.X * hBuff) '設定x線的位址 (TextBox名子.Location.X * hBuff)
            C1PdfDocument1.DrawString(TextBox1.Text, font, Brushes.Black, g, sf) '設定字型

            ' TextBox2 to 4 keep TextBox1's X and move only down.
            g.Y = y + (TextBox2.Location.Y * vBuff) 'y：起始垂直座標 & 設定y線的位址 ,(TextBox名子.Location.Y * vBuff)
            C1PdfDocument1.DrawString(TextBox2.Text, font, Brushes.Black, g, sf) '設定字型

            g.Y = y + (TextBox3.Location.Y * vBuff) 'y：起始垂直座標 & 設定y線的位址 ,(TextBox名子.Location.Y * vBuff)
            C1PdfDocument1.DrawString(TextBox3.Text, font, Brushes.Black, g, sf) '設定字型

            g.Y = y + (TextBox4.Location.Y * vBuff) 'y：起始垂直座標 & 設定y線的位址 ,(TextBox名子.Location.Y * vBuff)
            C1PdfDocument1.DrawString(TextBox4.Text, font, Brushes.Black, g, sf) '設定字型

            Dim intRow As Integer = 0 '當頁已輸出列數
            Dim intStartCount As Integer = 0
            Dim intTotalPage As Integer = 1
            Dim intHeight As Integer = 26
            Dim intPageCount As Integer = 2
            sngTotal = 0

            ' Unchecked, printing starts at grid row 37 and skips rows 0 to 36; checked, it starts
            ' at row 0.
            intStartCount = IIf(CheckBox1.Checked = True, 0, 37)
            For i = intStartCount To C1FlexGrid1.Rows.Count - 1
                ' Each page holds 18 rows; on the 19th the page subtotal is drawn at TextBox11, a
                ' new page gets the background and header again, and the row and subtotal counters
                ' reset. With 40 rows from row 0: rows 0–17 go on page 1, 18–35 on page 2, 36–39
                ' on page 3.
                If intRow = 18 Then
                    g = New RectangleF(x, y, 90, 25) '設置範圍 	Dim g As System.Drawing.RectangleF
                    sf.Alignment = StringAlignment.Far
                    g.Y = y + (TextBox11.Location.Y * vBuff) 'y：起始垂直座標 & 設定y線的位址 ,(TextBox名子.Location.Y * vBuff)
                    g.X = x + (TextBox11.Location.X * hBuff) '設定x線的位址 (TextBox名子.Location.X * hBuff)
                    C1PdfDocument1.DrawString(FormatNumber(sngTotal, 2).ToString.Replace("\", ""), font, Brushes.Black, g, sf) '設定字型
                    intPageCount += 1
                    C1PdfDocument1.NewPage()
                    C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle) '影印

                    g = New RectangleF(x, y, 1000, 25) '設置範圍 	Dim g As System.Drawing.RectangleF
                    sf.LineAlignment = StringAlignment.Center '置中
                    sf.Alignment = StringAlignment.Near '靠近數字坐標方向

                    g.Y = y + (TextBox5.Location.Y * vBuff) 'y：起始垂直座標 & 設定y線的位址 ,(TextBox名子.Location.Y * vBuff)
                    g.X = x + (TextBox5.Location.X * hBuff) '設定x線的位址 (TextBox名子.Location.X * hBuff)
                    C1PdfDocument1.DrawString(TextBox5.Text, font, Brushes.Black, g, sf) '設定字型

                    g.X = x + (TextBox6.Location.X * hBuff) '設定x線的位址 (TextBox名子.Location.X * hBuff)
                    C1PdfDocument1.DrawString(TextBox6.Text, font, Brushes.Black, g, sf) '設定字型

                    g.X = x + (TextBox7.Location.X * hBuff) '設定x線的位址 (TextBox名子.Location.X * hBuff)
                    ' On added pages this slot shows intPageCount, which starts at 2 and is
                    ' incremented before each new page, instead of TextBox7's text.
                    C1PdfDocument1.DrawString(intPageCount.ToString, font, Brushes.Black, g, sf) '設定字型

                    g.Y = y + (TextBox1.Location.Y * vBuff) 'y：起始垂直座標 & 設定y線的位址 ,(TextBox名子.Location.Y * vBuff)
                    g.X = x + (TextBox1.Location.X * hBuff) '設定x線的位址 (TextBox名子.Location.X * hBuff)
                    C1PdfDocument1.DrawString(TextBox1.Text, font, Brushes.Black, g, sf) '設定字型

                    g.Y = y + (TextBox2.Location.Y * vBuff) 'y：起始垂直座標 & 設定y線的位址 ,(TextBox名子.Location.Y * vBuff)
                    C1PdfDocument1.DrawString(TextBox2.Text, font, Brushes.Black, g, sf) '設定字型

                    g.Y = y + (TextBox3.Location.Y * vBuff) 'y：起始垂直座標 & 設定y線的位址 ,(TextBox名子.Location.Y * vBuff)
                    C1PdfDocument1.DrawString(TextBox3.Text, font, Brushes.Black, g, sf) '設定字型

                    g.Y = y + (TextBox4.Location.Y * vBuff) 'y：起始垂直座標 & 設定y線的位址 ,(TextBox名子.Location.Y * vBuff)
                    C1PdfDocument1.DrawString(TextBox4.Text, font, Brushes.Black, g, sf) '設定字型
                    intRow = 0
                    sngTotal = 0   'sngTotal 相當於小計
                End If
                ' The reset is needed each row because the amount column and the subtotal block
                ' leave sf set to Far and g 90 wide.
                g = New RectangleF(x, y, 1000, 25) '設置範圍 	Dim g As System.Drawing.RectangleF
                sf.LineAlignment = StringAlignment.Center '置中
                sf.Alignment = StringAlignment.Near '靠近數字坐標方向

                ' Each row sits intHeight (26) units below the one before, so row 3 on a page
                ' prints 78 below TextBox8's scaled Y.
                g.Y = y + (TextBox8.Location.Y * vBuff) + intHeight * intRow 'y：起始垂直座標 & 設定y線的位址 ,(TextBox名子.Location.Y * vBuff)
                g.X = x + (TextBox8.Location.X * hBuff) '設定x線的位址 (TextBox名子.Location.X * hBuff)
                C1PdfDocument1.DrawString(Convert.ToString(C1FlexGrid1(i, 1)).Replace("\", ""), font, Brushes.Black, g, sf) '設定字型

                g.X = x + (TextBox9.Location.X * hBuff) '設定x線的位址 (TextBox名子.Location.X * hBuff)
                C1PdfDocument1.DrawString(C1FlexGrid1(i, 2).ToString, font, Brushes.Black, g, sf) '設定字型

                ' Amounts use a 90-wide box with Far alignment, so they right-align to the scaled
                ' X plus 90.
                g = New RectangleF(x, y, 90, 25) '設置範圍 	Dim g As System.Drawing.RectangleF
                sf.Alignment = StringAlignment.Far
                g.Y = y + (TextBox10.Location.Y * vBuff) + intHeight * intRow 'y：起始垂直座標 & 設定y線的位址 ,(TextBox名子.Location.Y * vBuff)
                g.X = x + (TextBox10.Location.X * hBuff) '設定x線的位址 (TextBox名子.Location.X * hBuff)

                C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1(i, 3), 2).ToString.Replace("\", ""), font, Brushes.Black, g, sf) '設定字型

                ' The page subtotal adds column 3 of each row; a cell that cannot convert throws,
                ' which is caught below.
                sngTotal += C1FlexGrid1(i, 3)   'sngTotal 相當於小計

                intRow += 1
            Next

            '總計
            g = New RectangleF(x, y, 90, 25) '設置範圍 	Dim g As System.Drawing.RectangleF
            sf.Alignment = StringAlignment.Far
            g.Y = y + (TextBox12.Location.Y * vBuff) 'y：起始垂直座標 & 設定y線的位址 ,(TextBox名子.Location.Y * vBuff)
            g.X = x + (TextBox12.Location.X * hBuff) '設定x線的位址 (TextBox名子.Location.X * hBuff)
            C1PdfDocument1.DrawString(FormatNumber(TextBox12.Text, 2).ToString.Replace("\", ""), font, Brushes.Black, g, sf) '設定字型

            ' The PDF is saved as temp.pdf in the company's folder under g_strDatabasePath and
            ' passed to StartAndWaitProcess; the Finally block deletes it once that call returns
            ' or after any error.
            C1PdfDocument1.Save(strFilename)
            StartAndWaitProcess(strFilename)

        Catch ex As Exception
            ' Any failure while drawing, saving or opening is shown with its message rather than
            ' passed on.
            MsgBox("顯示報表時發生錯誤:" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            If System.IO.File.Exists(strFilename) Then
                My.Computer.FileSystem.DeleteFile(strFilename)
            End If
        End Try
    End Sub

End Class
