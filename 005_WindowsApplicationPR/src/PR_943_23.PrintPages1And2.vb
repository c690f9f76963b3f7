' Builds a multi-page payroll-slip PDF from the values on this form and passes the saved file to
' StartAndWaitProcess. ActPrint_Click clears the shared C1PdfDocument1, calls the page routines in
' order, saves, and then in its Finally deletes the file, clears the document and disposes
' everything gathered in m_PrintResources. Each page routine draws a background form image across
' the whole page. It then places each field's text at that control's on-screen Location multiplied
' by fixed column and row factors. Pages five and six are drawn only for one ComboBox1 choice.
Imports System.IO
Imports C1.C1Pdf
Partial Friend Class PR_943_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm


    ''' <summary>
    ''' Handles the print button. The Return in both Try and Catch still passes through Finally, so
    ''' the PDF is deleted and the drawing resources are released whether drawing succeeds or fails.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click

        ' Empties the shared document first so pages from an earlier click don't carry over into
        ' this PDF.
        C1PdfDocument1.Clear()

        Dim strCompanyMstMDBPath As String = g_strDatabasePath & g_strMyCompanyID & "\Data\CompanyMst.mdb"
        ' The output file sits in a Data folder beneath strCompanyMstMDBPath. The next line
        ' creates that folder when it is absent, so Save has somewhere to write.
        Dim strFilename As String = strCompanyMstMDBPath & "\Data\" & "Output.pdf"
        If Not IO.Directory.Exists(strCompanyMstMDBPath & "\Data") Then IO.Directory.CreateDirectory(strCompanyMstMDBPath & "\Data")
        Try
            ' Order matters: page 1 draws on the document's current page, while page 2 first opens
            ' its own page with NewPage. Calling them out of sequence would reorder the pages or
            ' paint one over another.
            PrintPage_1()
            PrintPage_2()
            PrintPage_3()
            PrintPage_4()
            ' Pages five and six are added only when ComboBox1's second item (index 1) is
            ' selected. Any other index, including -1 for no selection, gives four pages.
            If Me.ComboBox1.SelectedIndex = 1 Then
                PrintPage_5()
                PrintPage_6()
            End If
            ' Save is reached only after every page routine has returned. An exception above jumps
            ' to the Catch, so no partial PDF is written.
            C1PdfDocument1.Save(strFilename)

            ' The file exists only from Save until the Finally below, which deletes it after this
            ' call returns.
            Call StartAndWaitProcess(strFilename)
            Return
        Catch ex As Exception
            ' Shows the exception text with g_MSGText as caption. Nothing is rethrown, so the
            ' click ends after the message.
            MsgBox("發生錯誤：" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
            Return
        Finally
            ' Cleanup runs in this order: remove the PDF file, empty the document, and only then
            ' dispose the fonts, formats and images the document referenced.
            If File.Exists(strFilename) Then My.Computer.FileSystem.DeleteFile(strFilename)
            Me.C1PdfDocument1.Clear()
            DisposePrintResources(m_PrintResources)
        End Try
    End Sub

    ' The fonts, formats and form images the pages draw with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)
    ''' <summary>
    ''' Draws page 1: the form image, then every field at its on-screen position scaled into PDF
    ''' coordinates. Errors are passed on to the caller, which reports them and saves no PDF.
    ''' </summary>
    Private Sub PrintPage_1()
        ' Both fonts are created per call but not disposed here. The Finally hands them to
        ' m_PrintResources, so they live until ActPrint_Click has saved.
        Dim PdfFont As New System.Drawing.Font("標楷體", 11)
        Dim PdfFont_Report As New System.Drawing.Font("Times New Roman", 8)
        Dim RectFPdf As System.Drawing.RectangleF
        Dim StrFmtPdf As System.Drawing.StringFormat
        Dim ImgPdf As System.Drawing.Image
        Dim PdfLeft As Integer = 0
        Dim PdfTop As Integer = 0
        RectFPdf = C1PdfDocument1.PageRectangle 'Get the PageRectangle which isn't affected by the ZoomFactor property of the document.
        StrFmtPdf = New StringFormat
        ' These factors scale form pixels to PDF units: X is multiplied by 0.725 and Y by 0.713.
        ' For a control at Location (400, 500) the text box starts at (290, 356.5). PdfLeft and
        ' PdfTop add no offset while they are 0.
        Dim Col As Decimal = 725D / 1000
        Dim Row As Decimal = 713D / 1000
        Try

            Dim myRectangle As Rectangle = C1PictureBox1.Bounds
            ' A negative top on the picture box means Panel1 is scrolled. WinForms shifts the
            ' Location of children in an auto-scroll panel by the scroll offset, so resetting to
            ' the origin makes the Locations read below match the unscrolled layout.
            Dim myPoint As Point = myRectangle.Location
            '設定座標停靠的位置
            If myPoint.Y < 0 Then Panel1.AutoScrollPosition = New Point(0, 0)

            '畫表頭
            ImgPdf = Nothing

            ' The background image is picked by g_Year, and only 2023 has a case. Image.FromFile
            ' keeps the file open until the image is disposed along with the other resources.
            Select Case g_Year
                Case 2023
                    ImgPdf = System.Drawing.Image.FromFile(g_strPayrollImagePath & "WagePayrollSlip2023.jpg")
            End Select


            ' The image is stretched over the full PageRectangle, so the form picture and the
            ' scaled field positions share the page origin.
            C1PdfDocument1.DrawImage(ImgPdf, C1PdfDocument1.PageRectangle)

            StrFmtPdf.LineAlignment = StringAlignment.Center    '文字位置設定：Y軸置中
            StrFmtPdf.Alignment = StringAlignment.Near '文字位置設定：X軸靠左

            ' Text fields use a 250 by 25 box that is left aligned and vertically centred. The
            ' text's middle therefore lies 12.5 units below the scaled control top.
            RectFPdf = New RectangleF(PdfLeft, PdfTop, 250, 25)

            RectFPdf.Y = PdfTop + TextBox2.Location.Y * Row
            RectFPdf.X = PdfLeft + TextBox2.Location.X * Col

            C1PdfDocument1.DrawString(TextBox2.Text, PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.X = PdfLeft + TextBox1.Location.X * Col
            ' Only X changes here, so TextBox1 prints on TextBox2's row.
            C1PdfDocument1.DrawString(TextBox1.Text, PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox3.Location.Y * Row
            RectFPdf.X = PdfLeft + TextBox3.Location.X * Col
            C1PdfDocument1.DrawString(TextBox3.Text, PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            ' Only Y changes for TextBox4 and the joined TextBox5 to TextBox7 line, so they print
            ' in TextBox3's column.
            RectFPdf.Y = PdfTop + TextBox4.Location.Y * Row
            C1PdfDocument1.DrawString(TextBox4.Text, PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox5.Location.Y * Row
            ' The three boxes are joined with hyphens into one string. For example, 112, 05 and 20
            ' print as 112-05-20.
            C1PdfDocument1.DrawString(TextBox5.Text & "-" & TextBox6.Text & "-" & TextBox7.Text, PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            ' Check boxes print a mark only when checked. An unchecked box leaves the form image
            ' untouched and does not move the rectangle for the fields after it.
            If CheckBox1.Checked Then
                RectFPdf.Y = PdfTop + CheckBox1.Location.Y * Row
                RectFPdf.X = PdfLeft + CheckBox1.Location.X * Col

                C1PdfDocument1.DrawString("✓", PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)
            End If

            If CheckBox9.Checked Then
                RectFPdf.Y = PdfTop + CheckBox9.Location.Y * Row
                RectFPdf.X = PdfLeft + CheckBox9.Location.X * Col

                C1PdfDocument1.DrawString("V", PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)
            End If

            RectFPdf.Y = PdfTop + TextBox8.Location.Y * Row
            RectFPdf.X = PdfLeft + TextBox8.Location.X * Col
            C1PdfDocument1.DrawString(TextBox8.Text, PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            'Amount _________________________________
            RectFPdf = New RectangleF(PdfLeft, PdfTop, 80, 25)
            ' Amounts switch to an 80-wide box aligned Far, so each number's right edge sits at
            ' the scaled X plus 80 and numbers of different lengths line up. For a control X of
            ' 400 the edge is at 290 + 80 = 370. LineAlignment is still Center because StrFmtPdf
            ' is reused.
            StrFmtPdf.Alignment = StringAlignment.Far '文字位置設定：X軸靠右
            'L2
            RectFPdf.Y = PdfTop + TextBox9.Location.Y * Row
            RectFPdf.X = PdfLeft + TextBox9.Location.X * Col
            ' Every amount on both pages goes through ConvertPrintingAmount with the same
            ' arguments, so a change there alters all amount cells at once.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox9.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)
            'L3~L?
            RectFPdf.Y = PdfTop + TextBox458.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox458.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            'L5~L?
            RectFPdf.Y = PdfTop + TextBox459.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox459.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            'L6~L?
            RectFPdf.Y = PdfTop + TextBox11.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox11.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            'L7~L?
            RectFPdf.Y = PdfTop + TextBox13.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox13.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            'L8
            RectFPdf.Y = PdfTop + TextBox10.Location.Y * Row
            ' TextBox10 starts a second amount column. Every amount drawn after it in this method
            ' keeps this X, down to TextBox455.
            RectFPdf.X = PdfLeft + TextBox10.Location.X * Col
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox10.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            'L9~L?
            RectFPdf.Y = PdfTop + TextBox456.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox456.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            'L11~L?
            RectFPdf.Y = PdfTop + TextBox457.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox457.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            'L14
            RectFPdf.Y = PdfTop + TextBox12.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox12.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox14.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox14.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox15.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox15.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox16.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox16.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox17.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox17.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox18.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox18.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            '最後補上缺漏的欄位
            RectFPdf.Y = PdfTop + TextBox444.Location.Y * Row
            ' These later fields still use TextBox10's X. Moving one of them to another column on
            ' screen needs its own X assignment here.
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox444.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox451.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox451.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox453.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox453.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox445.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox445.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox455.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox455.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

        Finally
            ' This runs on success and on failure alike. Resources from a page that stopped
            ' part-way are still released by ActPrint_Click's Finally.
            m_PrintResources.AddRange(New IDisposable() {PdfFont, PdfFont_Report, StrFmtPdf, ImgPdf})
        End Try

    End Sub
    ''' <summary>
    ''' Draws page 2 on a new page: the second form image, up to four check marks and four amount
    ''' columns. It uses the same scale factors and box sizes as page 1 and passes its resources to
    ''' m_PrintResources the same way.
    ''' </summary>
    Private Sub PrintPage_2()
        Dim PdfFont As New System.Drawing.Font("標楷體", 11)
        Dim PdfFont_Report As New System.Drawing.Font("Times New Roman", 8)
        Dim RectFPdf As System.Drawing.RectangleF
        Dim StrFmtPdf As System.Drawing.StringFormat
        Dim ImgPdf As System.Drawing.Image
        Dim PdfLeft As Integer = 0
        Dim PdfTop As Integer = 0
        RectFPdf = C1PdfDocument1.PageRectangle 'Get the PageRectangle which isn't affected by the ZoomFactor property of the document.
        StrFmtPdf = New StringFormat
        Dim Col As Decimal = 725D / 1000
        Dim Row As Decimal = 713D / 1000
        Try
            Dim myRectangle As Rectangle = C1PictureBox2.Bounds
            ' Panel2 holds the page 2 controls. Its scroll position is reset as Panel1's is on
            ' page 1, so the Locations read below are unscrolled.
            Dim myPoint As Point = myRectangle.Location
            '設定座標停靠的位置
            If myPoint.Y < 0 Then Panel2.AutoScrollPosition = New Point(0, 0)
            ImgPdf = Nothing
            ' NewPage comes before the image is drawn. Without it, this page's image and text
            ' would be painted over page 1.
            C1PdfDocument1.NewPage()

            Select Case g_Year
                Case 2023
                    ImgPdf = System.Drawing.Image.FromFile(g_strPayrollImagePath & "WagePayrollSlip2023_2.jpg")
            End Select


            C1PdfDocument1.DrawImage(ImgPdf, C1PdfDocument1.PageRectangle)

            StrFmtPdf.LineAlignment = StringAlignment.Center    '文字位置設定：Y軸置中
            StrFmtPdf.Alignment = StringAlignment.Near '文字位置設定：X軸靠左

            RectFPdf = New RectangleF(PdfLeft, PdfTop, 250, 25)

            ' Each checked box adds a V at its own scaled position. The four tests are
            ' independent, so any combination can appear.
            If CheckBox2.Checked Then
                RectFPdf.Y = PdfTop + CheckBox2.Location.Y * Row
                RectFPdf.X = PdfLeft + CheckBox2.Location.X * Col

                C1PdfDocument1.DrawString("V", PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)
            End If

            If CheckBox3.Checked Then
                RectFPdf.Y = PdfTop + CheckBox3.Location.Y * Row
                RectFPdf.X = PdfLeft + CheckBox3.Location.X * Col

                C1PdfDocument1.DrawString("V", PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)
            End If

            If CheckBox4.Checked Then
                RectFPdf.Y = PdfTop + CheckBox4.Location.Y * Row
                RectFPdf.X = PdfLeft + CheckBox4.Location.X * Col

                C1PdfDocument1.DrawString("V", PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)
            End If

            If CheckBox5.Checked Then
                RectFPdf.Y = PdfTop + CheckBox5.Location.Y * Row
                RectFPdf.X = PdfLeft + CheckBox5.Location.X * Col

                C1PdfDocument1.DrawString("V", PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)
            End If

            'Amount _________________________________
            RectFPdf = New RectangleF(PdfLeft, PdfTop, 80, 25)
            ' Amounts use the same 80-wide right-aligned box as page 1, and the vertical centring
            ' set earlier is kept.
            StrFmtPdf.Alignment = StringAlignment.Far '文字位置設定：X軸靠右
            'L17
            RectFPdf.Y = PdfTop + TextBox460.Location.Y * Row
            ' Amounts form columns by X. TextBox460 through TextBox47 share this X, new columns
            ' start at TextBox21, TextBox26 and TextBox31, and TextBox446 and TextBox447 keep
            ' TextBox31's X.
            RectFPdf.X = PdfLeft + TextBox460.Location.X * Col
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox460.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox461.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox461.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox463.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox463.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox465.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox465.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox20.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox20.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox47.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox47.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox21.Location.Y * Row
            RectFPdf.X = PdfLeft + TextBox21.Location.X * Col
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox21.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox22.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox22.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox23.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox23.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox24.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox24.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox25.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox25.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox26.Location.Y * Row
            RectFPdf.X = PdfLeft + TextBox26.Location.X * Col
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox26.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox27.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox27.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox28.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox28.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox29.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox29.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox30.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox30.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox31.Location.Y * Row
            RectFPdf.X = PdfLeft + TextBox31.Location.X * Col
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox31.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox32.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox32.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox33.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox33.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            '最後補上缺漏的欄位
            RectFPdf.Y = PdfTop + TextBox446.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox446.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

            RectFPdf.Y = PdfTop + TextBox447.Location.Y * Row
            C1PdfDocument1.DrawString(ConvertPrintingAmount(TextBox447.Text, 2, False), PdfFont, System.Drawing.Brushes.Black, RectFPdf, StrFmtPdf)

        Finally
            ' As on page 1, the fonts, format and image are queued instead of disposed, whether or
            ' not drawing failed, because the document still reads them until it is saved.
            m_PrintResources.AddRange(New IDisposable() {PdfFont, PdfFont_Report, StrFmtPdf, ImgPdf})
        End Try

    End Sub

End Class
