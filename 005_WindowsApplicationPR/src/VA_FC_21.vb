''' <summary>
''' Shows a company's details and one quarter's rows in a grid, then prints them as a PDF drawn over
''' scanned form images. On load, RetrieveInfomation fills the text boxes from a company hashtable,
''' a state ID lookup and the quarter's dates. It fills C1FlexGrid1 and the total, then writes a
''' page count into TextBox13. ActPrint reads that count to pick the one-page or the multi-page
''' printer. Both printers place each value at its text box's form location, scaled onto the PDF
''' page, save a temporary PDF, open it and delete it afterwards.
''' </summary>
Friend Class VA_FC_21
#Region "Control Methods"
    ''' <summary>
    ''' ActCancel_Click: Thoát cửa sổ
    ''' </summary>
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        ' Only closes the form; nothing on it is saved.
        Me.Close()
    End Sub
    ''' <summary>
    ''' VA_FC_21_Load: Thao tác khi load cửa sổ
    ''' </summary>
    Private Sub VA_FC_21_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The style comes from a program-wide setting, so every form shares one look.
        Me.VisualStyle = g_ProgramVisualStyle
        ' Runs on every load, so TextBox13 holds a page count before ActPrint can read it.
        RetrieveInfomation()
    End Sub
    ''' <summary>
    ''' RetrieveInfomation: Lấy thông tin công ty, database đổ vào lưới
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim _TransferStartDay, _TransferEndDay As Date
        Dim _Sum As Decimal

        ' The global state name selects the state whose SUI ID fills TextBox7.
        Dim StateName As String = g_strState
        Dim myCompanyInfo As New Hashtable
        Dim _Year As String = CType(g_Year, String)
        _Sum = 0
        ' Fills the hashtable with integer keys; keys 1 and 3 to 7 go to TextBox1 to TextBox6, and
        ' key 0 goes to TextBox8. A missing key yields Nothing, which shows as an empty text box.
        Module_RetrieveInfomation.RetrieveCompanyInfomation(myCompanyInfo)
        TextBox1.Text = (CType(myCompanyInfo.Item(1), String))
        TextBox2.Text = (CType(myCompanyInfo.Item(3), String))
        TextBox3.Text = (CType(myCompanyInfo.Item(4), String))
        TextBox4.Text = (CType(myCompanyInfo.Item(5), String))
        TextBox5.Text = (CType(myCompanyInfo.Item(6), String))
        TextBox6.Text = (CType(myCompanyInfo.Item(7), String))
        TextBox8.Text = (CType(myCompanyInfo.Item(0), String))

        TextBox7.Text = Module_Main.GetStateID(StateName, PR_StateIDType._SUIID)
        ' The quarter's first and last days bound the data loaded into the grid; only the end date
        ' is shown, as dd/MM/yyyy.
        _TransferStartDay = Module_DateFormat.GetDateForReport(Module_DateFormat.TelmeTec._QuarterFirstDay)
        _TransferEndDay = Module_DateFormat.GetDateForReport(Module_DateFormat.TelmeTec._QuarterLastDay)
        TextBox9.Text = Format(_TransferEndDay, "dd/MM/yyyy")

        Dim _Total As Decimal = 0
        ' Fills the grid for the quarter; TextBox11 then shows _Total rounded to two decimals.
        Module_VA.Retrieve_FC_21_Infomation(C1FlexGrid1, _Total, _TransferStartDay, _TransferEndDay)
        TextBox11.Text = FormatNumber(_Total, 2)
        Dim iRowCount As Integer = C1FlexGrid1.Rows.Count

        ' Page one holds six rows and each later page holds ten. For 16 rows, (16-6) Mod 10 = 0,
        ' giving 10/10+1 = 2 pages. For 27 rows, 21 Mod 10 = 1, giving Int(2.1)+2 = 4 pages. Six
        ' rows or fewer give one page.
        If iRowCount > 6 Then
            TextBox13.Text = CStr(IIf((iRowCount - 6) Mod 10 = 0, (iRowCount - 6) / 10 + 1, Int((iRowCount - 6) / 10) + 2))
        Else
            TextBox13.Text = "1"
        End If
    End Sub
    ''' <summary>
    ''' ActPrint_Click: In báo cáo
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        ' In báo cáo một trang hoặc nhiều trang
        If TextBox13.Text = "1" Then
            ' A count of exactly "1" means every row fits on the first sheet, so no second
            ' background is needed.
            PrintReportOnePage()
        Else
            PrintReportMultyPages()
        End If
    End Sub
    ''' <summary>
    ''' PrintReportOnePage: In báo cáo một trang ra tệp PDF trên nền ảnh biểu mẫu
    ''' </summary>
    Private Sub PrintReportOnePage()
        ' Created for each print and disposed in Finally, so repeated prints don't pile up font
        ' handles.
        Dim _FontReport As New System.Drawing.Font(Font_VNI_Times, 11)
        Me.C1PictureBox1.Focus()
        ' Clearing the document first stops content from an earlier print on this form from
        ' carrying into this PDF.
        C1PdfDocument1.Clear()
        ' The same file name is used for every print of this company, so each print replaces the
        ' last one.
        Dim tmpReportFileName As String = g_strDatabasePath & g_strMyCompanyID & "\ReportTemp.pdf"
        Dim _rZoomX, _rZoomY As Single
        Dim _Rect As RectangleF
        Dim SF As StringFormat
        Dim imgPicture As System.Drawing.Image

        Const X0 As Integer = 0
        Const Y0 As Integer = 0
        ' These factors turn form pixel positions into PDF page positions: a text box at X=200,
        ' Y=100 is drawn at 145, 71 on the page.
        _rZoomX = 0.725
        _rZoomY = 0.71
        _Rect = C1PdfDocument1.PageRectangle
        SF = New StringFormat
        'mở file ảnh làm giấy In

        imgPicture = My.Resources.VA_FC21_21_1
        ' The background image is drawn first so that all later text sits on top of it.
        Try
            ' in giấy In 1
            C1PdfDocument1.DrawImage(imgPicture, C1PdfDocument1.PageRectangle)
            SF.LineAlignment = StringAlignment.Center
            SF.Alignment = StringAlignment.Near
            ' Each field gets a 1000-wide, 25-high band; a centred LineAlignment places the text
            ' vertically within the band, starting at the scaled top of its box.
            _Rect = New RectangleF(X0, Y0, 1000, 25)

            _Rect.X = X0 + TextBox1.Location.X * _rZoomX
            _Rect.Y = Y0 + TextBox1.Location.Y * _rZoomY
            C1PdfDocument1.DrawString(Me.TextBox1.Text, _FontReport, Brushes.Black, _Rect, SF)


            ' X is still TextBox1's, so TextBox2 and TextBox3 line up under TextBox1's left edge.
            _Rect.Y = Y0 + TextBox2.Location.Y * _rZoomY
            C1PdfDocument1.DrawString(Me.TextBox2.Text, _FontReport, Brushes.Black, _Rect, SF)

            _Rect.Y = Y0 + TextBox3.Location.Y * _rZoomY
            C1PdfDocument1.DrawString(Me.TextBox3.Text, _FontReport, Brushes.Black, _Rect, SF)

            _Rect.Y = Y0 + TextBox4.Location.Y * _rZoomY
            _Rect.X = X0 + TextBox4.Location.X * _rZoomX
            C1PdfDocument1.DrawString(Me.TextBox4.Text, _FontReport, Brushes.Black, _Rect, SF)


            _Rect.Y = Y0 + TextBox5.Location.Y * _rZoomY
            _Rect.X = X0 + TextBox5.Location.X * _rZoomX
            C1PdfDocument1.DrawString(Me.TextBox5.Text, _FontReport, Brushes.Black, _Rect, SF)

            _Rect.Y = Y0 + TextBox6.Location.Y * _rZoomY
            _Rect.X = X0 + TextBox6.Location.X * _rZoomX
            C1PdfDocument1.DrawString(Me.TextBox6.Text, _FontReport, Brushes.Black, _Rect, SF)


            _Rect.X = X0 + TextBox7.Location.X * _rZoomX
            _Rect.Y = Y0 + TextBox7.Location.Y * _rZoomY
            C1PdfDocument1.DrawString(Me.TextBox7.Text, _FontReport, Brushes.Black, _Rect, SF)

            _Rect.Y = Y0 + TextBox8.Location.Y * _rZoomY
            _Rect.X = X0 + TextBox8.Location.X * _rZoomX
            C1PdfDocument1.DrawString(Me.TextBox8.Text, _FontReport, Brushes.Black, _Rect, SF)

            _Rect.X = X0 + TextBox9.Location.X * _rZoomX
            _Rect.Y = Y0 + TextBox9.Location.Y * _rZoomY
            C1PdfDocument1.DrawString(Me.TextBox9.Text, _FontReport, Brushes.Black, _Rect, SF)


            _Rect.Y = Y0 + TextBox12.Location.Y * _rZoomY
            _Rect.X = X0 + TextBox12.Location.X * _rZoomX
            C1PdfDocument1.DrawString(Me.TextBox12.Text, _FontReport, Brushes.Black, _Rect, SF)

            _Rect.X = X0 + TextBox13.Location.X * _rZoomX
            ' Y is still TextBox12's, so the page count sits on the same line as TextBox12.
            C1PdfDocument1.DrawString(Me.TextBox13.Text, _FontReport, Brushes.Black, _Rect, SF)

            ' A 130-wide band with Far alignment right-aligns the amounts, so they end 130 units
            ' after their box's scaled X.
            _Rect = New RectangleF(X0, Y0, 130, 25)
            SF.Alignment = StringAlignment.Far
            _Rect.X = X0 + TextBox10.Location.X * _rZoomX
            _Rect.Y = Y0 + TextBox10.Location.Y * _rZoomY

            ' The total is drawn at TextBox10's X and TextBox11's Y.
            _Rect.Y = Y0 + TextBox11.Location.Y * _rZoomY
            C1PdfDocument1.DrawString(FormatNumber(Me.TextBox11.Text, 2), _FontReport, Brushes.Black, _Rect, SF)

            ' All grid rows go on this single page, each 55 units below the one before; _j counts
            ' the rows drawn so far.
            If C1FlexGrid1.Rows.Count > 0 Then
                Dim _j As Int32 = 0
                Dim _i As Int32 = 1
                Dim _OfSetRow As Int32 = 55
                For i As Int32 = 0 To C1FlexGrid1.Rows.Count - 1
                    ' The band and alignment are reset for each row, because the amount at the end
                    ' of the last row left them narrow and right-aligned.
                    _Rect = New RectangleF(X0, Y0, 1000, 25)
                    SF.LineAlignment = StringAlignment.Center
                    SF.Alignment = StringAlignment.Near
                    _Rect.Y = Y0 + TextBox14.Location.Y * _rZoomY + _OfSetRow * _j
                    _Rect.X = X0 + TextBox14.Location.X * _rZoomX
                    ' Grid columns 1 to 4 print as text at the columns of TextBox14, 15, 16 and
                    ' 18; column 5 prints as the amount; column 0 is not printed.
                    C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 1).ToString, _FontReport, Brushes.Black, _Rect, SF)

                    _Rect.X = X0 + TextBox15.Location.X * _rZoomX
                    C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 2).ToString, _FontReport, Brushes.Black, _Rect, SF)

                    _Rect.X = X0 + TextBox16.Location.X * _rZoomX
                    C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 3).ToString, _FontReport, Brushes.Black, _Rect, SF)

                    _Rect.X = X0 + TextBox18.Location.X * _rZoomX
                    ' Column 4 uses TextBox18's own Y plus the row offset, so it can sit on a
                    ' different line within the row's band.
                    _Rect.Y = Y0 + TextBox18.Location.Y * _rZoomY + _OfSetRow * _j
                    C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 4).ToString, _FontReport, Brushes.Black, _Rect, SF)

                    _Rect = New RectangleF(X0, Y0, 130, 25)
                    SF.Alignment = StringAlignment.Far
                    _Rect.Y = Y0 + TextBox17.Location.Y * _rZoomY + _OfSetRow * _j
                    _Rect.X = X0 + TextBox17.Location.X * _rZoomX
                    ' The amount is formatted to two decimals, and any ")" in the result is
                    ' removed before drawing.
                    C1PdfDocument1.DrawString(FormatNumber(Me.C1FlexGrid1.Item(i, 5), 2).ToString.Replace(")", ""), _FontReport, Brushes.Black, _Rect, SF)

                    _j += 1
                Next
            End If
            ' Save the document to a file
            C1PdfDocument1.Save(tmpReportFileName)
            ' Open the created document and wait until the viewer exits
            StartAndWaitProcess(tmpReportFileName)
        Catch ex As Exception
            ' Any failure while drawing, saving or opening is shown to the user; Finally still
            ' removes the file and frees the resources.
            MsgBox("Có vấn đề khi in báo cáo: " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The temporary PDF is removed whether printing succeeded or failed, so only the
            ' viewer's copy was ever used.
            If System.IO.File.Exists(tmpReportFileName) Then My.Computer.FileSystem.DeleteFile(tmpReportFileName)
            ' Loaded before the Try, so it is always set when Finally runs.
            imgPicture.Dispose()
            _FontReport.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' PrintReportMultyPages: In báo cáo nhiều trang ra tệp PDF trên nền ảnh biểu mẫu
    ''' </summary>
    Private Sub PrintReportMultyPages()
        Dim _FontReport As New System.Drawing.Font(Font_VNI_Times, 11)
        Me.C1PictureBox1.Focus()
        C1PdfDocument1.Clear()
        Dim tmpReportFileName As String = g_strDatabasePath & g_strMyCompanyID & "\ReportTemp.pdf"
        Dim _rZoomX, _rZoomY As Single
        Dim _Rect As RectangleF
        Dim SF As StringFormat
        Dim imgPicture As System.Drawing.Image
        ' Starts as Nothing so that Finally can tell whether the second background was ever loaded
        ' when an exception stops the print early.
        Dim imgPicture2 As System.Drawing.Image = Nothing

        Const X0 As Integer = 0
        Const Y0 As Integer = 0
        _rZoomX = 0.725
        _rZoomY = 0.71
        _Rect = C1PdfDocument1.PageRectangle
        SF = New StringFormat
        'mở file ảnh làm giấy In

        imgPicture = My.Resources.VA_FC21_21_1
        Try
            ' in giấy In 1
            C1PdfDocument1.DrawImage(imgPicture, C1PdfDocument1.PageRectangle)
            SF.LineAlignment = StringAlignment.Center
            SF.Alignment = StringAlignment.Near
            _Rect = New RectangleF(X0, Y0, 1000, 25)

            _Rect.X = X0 + TextBox1.Location.X * _rZoomX
            _Rect.Y = Y0 + TextBox1.Location.Y * _rZoomY
            C1PdfDocument1.DrawString(Me.TextBox1.Text, _FontReport, Brushes.Black, _Rect, SF)


            _Rect.Y = Y0 + TextBox2.Location.Y * _rZoomY
            C1PdfDocument1.DrawString(Me.TextBox2.Text, _FontReport, Brushes.Black, _Rect, SF)

            _Rect.Y = Y0 + TextBox3.Location.Y * _rZoomY
            C1PdfDocument1.DrawString(Me.TextBox3.Text, _FontReport, Brushes.Black, _Rect, SF)

            _Rect.Y = Y0 + TextBox4.Location.Y * _rZoomY
            _Rect.X = X0 + TextBox4.Location.X * _rZoomX
            C1PdfDocument1.DrawString(Me.TextBox4.Text, _FontReport, Brushes.Black, _Rect, SF)


            _Rect.Y = Y0 + TextBox5.Location.Y * _rZoomY
            _Rect.X = X0 + TextBox5.Location.X * _rZoomX
            C1PdfDocument1.DrawString(Me.TextBox5.Text, _FontReport, Brushes.Black, _Rect, SF)

            _Rect.Y = Y0 + TextBox6.Location.Y * _rZoomY
            _Rect.X = X0 + TextBox6.Location.X * _rZoomX
            C1PdfDocument1.DrawString(Me.TextBox6.Text, _FontReport, Brushes.Black, _Rect, SF)


            _Rect.X = X0 + TextBox7.Location.X * _rZoomX
            _Rect.Y = Y0 + TextBox7.Location.Y * _rZoomY
            C1PdfDocument1.DrawString(Me.TextBox7.Text, _FontReport, Brushes.Black, _Rect, SF)

            _Rect.Y = Y0 + TextBox8.Location.Y * _rZoomY
            _Rect.X = X0 + TextBox8.Location.X * _rZoomX
            C1PdfDocument1.DrawString(Me.TextBox8.Text, _FontReport, Brushes.Black, _Rect, SF)

            _Rect.X = X0 + TextBox9.Location.X * _rZoomX
            _Rect.Y = Y0 + TextBox9.Location.Y * _rZoomY
            C1PdfDocument1.DrawString(Me.TextBox9.Text, _FontReport, Brushes.Black, _Rect, SF)


            _Rect.Y = Y0 + TextBox12.Location.Y * _rZoomY
            _Rect.X = X0 + TextBox12.Location.X * _rZoomX
            C1PdfDocument1.DrawString(Me.TextBox12.Text, _FontReport, Brushes.Black, _Rect, SF)

            _Rect.X = X0 + TextBox13.Location.X * _rZoomX
            C1PdfDocument1.DrawString(Me.TextBox13.Text, _FontReport, Brushes.Black, _Rect, SF)

            _Rect = New RectangleF(X0, Y0, 130, 25)
            SF.Alignment = StringAlignment.Far
            _Rect.X = X0 + TextBox10.Location.X * _rZoomX
            _Rect.Y = Y0 + TextBox10.Location.Y * _rZoomY

            _Rect.Y = Y0 + TextBox11.Location.Y * _rZoomY
            C1PdfDocument1.DrawString(FormatNumber(Me.TextBox11.Text, 2), _FontReport, Brushes.Black, _Rect, SF)
            Dim _j As Int32 = 0
            Dim _i As Int32 = 1
            Dim _OfSetRow As Int32 = 55
            ' This method is only reached when TextBox13 is not "1", which RetrieveInfomation sets
            ' only for more than six rows, so rows 0 to 5 exist. They fill the first sheet with
            ' the same layout as the one-page print.
            For i As Int32 = 0 To 5
                _Rect = New RectangleF(X0, Y0, 1000, 25)
                SF.LineAlignment = StringAlignment.Center
                SF.Alignment = StringAlignment.Near
                _Rect.Y = Y0 + TextBox14.Location.Y * _rZoomY + _OfSetRow * _j
                _Rect.X = X0 + TextBox14.Location.X * _rZoomX
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 1).ToString, _FontReport, Brushes.Black, _Rect, SF)

                _Rect.X = X0 + TextBox15.Location.X * _rZoomX
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 2).ToString, _FontReport, Brushes.Black, _Rect, SF)

                _Rect.X = X0 + TextBox16.Location.X * _rZoomX
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 3).ToString, _FontReport, Brushes.Black, _Rect, SF)

                _Rect.X = X0 + TextBox18.Location.X * _rZoomX
                _Rect.Y = Y0 + TextBox18.Location.Y * _rZoomY + _OfSetRow * _j
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 4).ToString, _FontReport, Brushes.Black, _Rect, SF)

                _Rect = New RectangleF(X0, Y0, 130, 25)
                SF.Alignment = StringAlignment.Far
                _Rect.Y = Y0 + TextBox17.Location.Y * _rZoomY + _OfSetRow * _j
                _Rect.X = X0 + TextBox17.Location.X * _rZoomX
                C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1.Item(i, 5), 2).ToString.Replace(")", ""), _FontReport, Brushes.Black, _Rect, SF)

                _j += 1
            Next

            ' Sheets after the first use a different background and only repeat the header fields
            ' from TextBox7, 8 and 9, on a fixed line at Y=68.
            C1PdfDocument1.NewPage()
            ' in giấy In 2
            _j = 0
            imgPicture2 = My.Resources.VA_FC21_21_2
            C1PdfDocument1.DrawImage(imgPicture2, C1PdfDocument1.PageRectangle)
            SF.LineAlignment = StringAlignment.Center
            SF.Alignment = StringAlignment.Near
            _Rect = New RectangleF(X0, Y0, 1000, 25)
            _Rect.X = X0 + TextBox7.Location.X * _rZoomX
            _Rect.Y = Y0 + 68
            C1PdfDocument1.DrawString(Me.TextBox7.Text, _FontReport, Brushes.Black, _Rect, SF)

            _Rect.X = X0 + TextBox8.Location.X * _rZoomX
            C1PdfDocument1.DrawString(Me.TextBox8.Text, _FontReport, Brushes.Black, _Rect, SF)

            _Rect.X = X0 + TextBox9.Location.X * _rZoomX
            C1PdfDocument1.DrawString(Me.TextBox9.Text, _FontReport, Brushes.Black, _Rect, SF)

            ' Later sheets space rows 58 apart, not 55 as on page one.
            _OfSetRow = 58
            ' Rows after the sixth go on later sheets, ten to a sheet, with rows 58 apart from a
            ' fixed top of 110 in page units.
            For i As Int32 = 6 To C1FlexGrid1.Rows.Count - 1
                ' After ten rows a new page starts with the same background and header. With 27
                ' rows, rows 6 to 15 go on sheet two, 16 to 25 on sheet three and row 26 on sheet
                ' four, which matches the count of 4.
                If _j = 10 Then
                    C1PdfDocument1.NewPage()
                    _j = 0
                    ' The same image object is drawn on every later sheet and disposed only once,
                    ' in Finally.
                    C1PdfDocument1.DrawImage(imgPicture2, C1PdfDocument1.PageRectangle)
                    SF.Alignment = StringAlignment.Near
                    _Rect = New RectangleF(X0, Y0, 1000, 25)
                    _Rect.X = X0 + TextBox7.Location.X * _rZoomX
                    _Rect.Y = Y0 + 68
                    C1PdfDocument1.DrawString(Me.TextBox7.Text, _FontReport, Brushes.Black, _Rect, SF)
                    _Rect.X = X0 + TextBox8.Location.X * _rZoomX
                    C1PdfDocument1.DrawString(Me.TextBox8.Text, _FontReport, Brushes.Black, _Rect, SF)
                    _Rect.X = X0 + TextBox9.Location.X * _rZoomX
                    C1PdfDocument1.DrawString(Me.TextBox9.Text, _FontReport, Brushes.Black, _Rect, SF)
                End If
                _Rect = New RectangleF(X0, Y0, 1000, 25)
                SF.LineAlignment = StringAlignment.Center
                SF.Alignment = StringAlignment.Near
                _Rect.Y = Y0 + 110 + _OfSetRow * _j
                _Rect.X = X0 + TextBox14.Location.X * _rZoomX
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 1).ToString, _FontReport, Brushes.Black, _Rect, SF)

                _Rect.X = X0 + TextBox15.Location.X * _rZoomX
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 2).ToString, _FontReport, Brushes.Black, _Rect, SF)

                _Rect.X = X0 + TextBox16.Location.X * _rZoomX
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 3).ToString, _FontReport, Brushes.Black, _Rect, SF)

                _Rect.X = X0 + TextBox18.Location.X * _rZoomX
                ' On later sheets, column 4 sits at a fixed 132, which is 22 units below the top
                ' of its row at 110.
                _Rect.Y = Y0 + 132 + _OfSetRow * _j
                C1PdfDocument1.DrawString(C1FlexGrid1.Item(i, 4).ToString, _FontReport, Brushes.Black, _Rect, SF)

                _Rect = New RectangleF(X0, Y0, 130, 25)
                SF.Alignment = StringAlignment.Far
                _Rect.Y = Y0 + 110 + _OfSetRow * _j
                _Rect.X = X0 + TextBox17.Location.X * _rZoomX
                C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1.Item(i, 5), 2).ToString.Replace(")", ""), _FontReport, Brushes.Black, _Rect, SF)

                _j += 1
            Next i
            ' The page count and total are repeated on the last sheet at the same positions as
            ' on page one, so the width and alignment of page one are set again.
            _Rect = New RectangleF(X0, Y0, 1000, 25)
            SF.Alignment = StringAlignment.Near
            _Rect.Y = Y0 + TextBox12.Location.Y * _rZoomY
            _Rect.X = X0 + TextBox12.Location.X * _rZoomX
            ' These are drawn on whichever page is current after the loop, which is the last
            ' sheet.
            C1PdfDocument1.DrawString(Me.TextBox12.Text, _FontReport, Brushes.Black, _Rect, SF)

            _Rect.X = X0 + TextBox13.Location.X * _rZoomX
            C1PdfDocument1.DrawString(Me.TextBox13.Text, _FontReport, Brushes.Black, _Rect, SF)

            _Rect = New RectangleF(X0, Y0, 130, 25)
            SF.Alignment = StringAlignment.Far
            _Rect.X = X0 + TextBox10.Location.X * _rZoomX
            _Rect.Y = Y0 + TextBox10.Location.Y * _rZoomY

            _Rect.Y = Y0 + TextBox11.Location.Y * _rZoomY
            ' The total uses the same right-aligned 130-wide band as on page one.
            C1PdfDocument1.DrawString(FormatNumber(Me.TextBox11.Text, 2), _FontReport, Brushes.Black, _Rect, SF)

            ' Save the document to a file
            C1PdfDocument1.Save(tmpReportFileName)
            ' Open the created document and wait until the viewer exits
            StartAndWaitProcess(tmpReportFileName)
        Catch ex As Exception
            ' As in the one-page print, the message is shown and Finally still cleans up.
            MsgBox("Có vấn đề khi in báo cáo: " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            If System.IO.File.Exists(tmpReportFileName) Then My.Computer.FileSystem.DeleteFile(tmpReportFileName)
            imgPicture.Dispose()
            _FontReport.Dispose()
            ' Disposed only if the loading step at the start of sheet two was reached.
            If imgPicture2 IsNot Nothing Then imgPicture2.Dispose()
        End Try
    End Sub
#End Region
End Class
