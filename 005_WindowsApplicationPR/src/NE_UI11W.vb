' Fills a form with one quarter's header values and a grid of detail rows, then prints them as a
' landscape PDF laid over a background image. On load, RetrieveInfomation works out the quarter's
' first and last day, fills TextBox1 to TextBox6 and TextBox13, and loads C1FlexGrid1 through
' Retrieve_NE_UI_11W_Infomation. PrintReport then reads back those text boxes and grid rows,
' placing each value at its on-screen control position scaled into page coordinates. Rows go
' eleven to a page, and each page gets its own subtotal. The PDF is saved, handed to
' StartAndWaitProcess, then deleted.
Option Explicit On

Imports System.IO

Class NE_UI11W


#Region " System Function "

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Sets the visual style first, then fills every field, so the form is complete before the user
    ''' can print.
    ''' </summary>
    Private Sub NE_UI11W_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveInfomation()

    End Sub

#End Region

#Region " Retrieve "

    Private Sub RetrieveInfomation()
        Dim strQuarterBegin As DateTime
        Dim strQuarterEnd As DateTime
        Dim strState As String, strYear As String, strQuarter As String
        Dim htbEmployerInfo As Hashtable

        strState = g_strState
        strYear = g_Year
        strQuarter = g_Quarter

        ' The first month of quarter Q is 3*Q-2, so quarter 3 starts on day 1 of month 7. Val
        ' turns the global year and quarter strings into numbers.
        strQuarterBegin = New Date(Val(strYear), 3 * Val(strQuarter) - 2, 1)
        ' Takes day 1 of the quarter's third month. Adding one month and removing one day then
        ' gives that month's last day. For quarter 3 this is month 9 day 1, then month 10 day 1,
        ' then the 30th of month 9. Month lengths and leap years are handled without special
        ' cases.
        strQuarterEnd = New Date(strQuarterBegin.Year, strQuarterBegin.Month + 2, 1)
        With strQuarterEnd
            strQuarterEnd = .AddMonths(1).AddDays(-1)
        End With

        TextBox1.Text = strYear
        TextBox2.Text = strQuarter

        ' Looks up the state ID of the type PR_StateIDType._SUIID for the state held in
        ' g_strState.
        TextBox3.Text = GetStateID(strState, PR_StateIDType._SUIID)

        htbEmployerInfo = New Hashtable
        RetrieveCompanyInfomation(htbEmployerInfo)
        ' Shows the entry stored under key 0 by RetrieveCompanyInfomation.
        TextBox4.Text = htbEmployerInfo.Item(0)

        Dim totalTaxableWage As Decimal = 0
        ' Loads the grid rows for the quarter's date range. TextBox13 shows whatever
        ' totalTaxableWage holds once this call returns, and PrintReport prints that value
        ' unchanged as the grand total on every page.
        Retrieve_NE_UI_11W_Infomation(C1FlexGrid1, totalTaxableWage, strQuarterBegin, strQuarterEnd)

        ' The row count feeds the total-pages figure below. PrintReport splits rows into pages
        ' with the same eleven-rows-per-page rule.
        Dim nRow As Integer = C1FlexGrid1.Rows.Count
        TextBox13.Text = FormatNumber(totalTaxableWage, 2)

        ' The form always shows page 1. PrintReport draws the real page numbers itself.
        TextBox5.Text = "1"
        ' Total pages is the row count divided by 11, rounded up: 22 rows give 2 pages and 23 give
        ' 3. With zero rows this gives 1, the one page that is still printed.
        TextBox6.Text = IIf(nRow > 0 AndAlso nRow Mod 11 = 0, nRow / 11, Int(nRow / 11) + 1)

    End Sub

#End Region

#Region " Report Event "

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub
    Private Sub PrintReport()
        Dim myFont12 As New Font(JJD_MM2126_N1.Lng.Locale.GetResourceString(1265492), 11)
        Dim myFont10 As New Font(JJD_MM2126_N1.Lng.Locale.GetResourceString(1265518), 9)
        Dim strPDFFileName As String

        ' The PDF component is reused on every print click, so earlier pages are cleared first.
        C1PdfDocument1.Clear()
        C1PdfDocument1.Landscape = True

        ' The output path is the database path plus the company ID plus two resource strings. It
        ' is set before the Try so the Finally block can always test it.
        Dim filestring As String = g_strDatabasePath & g_strMyCompanyID
        strPDFFileName = filestring & JJD_MM2126_N1.Lng.Locale.GetResourceString(1265544) & JJD_MM2126_N1.Lng.Locale.GetResourceString(1265550)

        Dim PX As Integer = 0
        Dim PY As Integer = 0
        ' Control locations are in form pixels, and these factors scale them onto the PDF page. A
        ' control at X=400 lands at 290.
        Dim zX As Single = 0.725
        Dim zY As Single = 0.715

        Dim rFrame As RectangleF = C1PdfDocument1.PageRectangle
        Dim fmt As New StringFormat()
        Dim totalTaxableWage As Decimal = 0

        Dim pageLineCtr As Integer = 1
        Dim pic As Image = Nothing
        Try
            ' The text positions come from control locations, so the panel is scrolled back to its
            ' origin when the picture box shows it scrolled up.
            If C1PictureBox1.Bounds.Location.Y < 0 Then
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            '================== Draw background ============================
            pic = My.Resources.NE_UI11W
            ' Every page gets the same form image stretched over the whole page rectangle, with
            ' the text drawn on top of it.
            C1PdfDocument1.DrawImage(pic, C1PdfDocument1.PageRectangle)

            fmt.LineAlignment = StringAlignment.Center
            fmt.Alignment = StringAlignment.Near


            ' Header fields use a wide 1000-point box, left-aligned and centred vertically.
            rFrame = New RectangleF(PX, PY, 1000, 25)

            rFrame.Y = PY + TextBox1.Location.Y * zY
            rFrame.X = PX + TextBox1.Location.X * zX
            C1PdfDocument1.DrawString(TextBox1.Text, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)

            ' TextBox2 reuses TextBox1's Y, and TextBox4 below reuses TextBox3's X, so each pair
            ' shares a line or a column on the page.
            rFrame.X = PX + TextBox2.Location.X * zX
            C1PdfDocument1.DrawString(TextBox2.Text, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)

            rFrame.X = PX + TextBox3.Location.X * zX
            rFrame.Y = PY + TextBox3.Location.Y * zY
            C1PdfDocument1.DrawString(TextBox3.Text, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)

            rFrame.Y = PY + TextBox4.Location.Y * zY
            C1PdfDocument1.DrawString(TextBox4.Text, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)

            ' TextBox14 to TextBox17 are printed on one line, all at TextBox14's Y.
            rFrame.Y = PY + TextBox14.Location.Y * zY
            rFrame.X = PX + TextBox14.Location.X * zX
            C1PdfDocument1.DrawString(TextBox14.Text, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)

            rFrame.X = PX + TextBox15.Location.X * zX
            C1PdfDocument1.DrawString(TextBox15.Text, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)
            rFrame.X = PX + TextBox16.Location.X * zX
            C1PdfDocument1.DrawString(TextBox16.Text, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)
            rFrame.X = PX + TextBox17.Location.X * zX
            C1PdfDocument1.DrawString(TextBox17.Text, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)

            ' With no rows, only the closing block after the loop runs, giving a single page with
            ' a 0.00 subtotal and page number 1.
            If C1FlexGrid1.Rows.Count > 0 Then
                Dim index As Integer = 0
                Dim y_Step As Integer = 19

                ' index counts rows on the current page, and totalTaxableWage here is a per-page
                ' subtotal, not the form's grand total.
                For nRows As Integer = 0 To C1FlexGrid1.Rows.Count - 1

                    ' A page is closed only when a twelfth row is about to be drawn. So 22 rows
                    ' give exactly two pages with no empty third page, and 23 rows give pages of
                    ' 11, 11 and 1 rows.
                    If index = 11 Then
                        ' Amounts go in a 110-point box, right-aligned so the decimals line up.
                        rFrame = New RectangleF(PX, PY, 110, 25)
                        fmt.Alignment = StringAlignment.Far

                        rFrame.X = PX + TextBox12.Location.X * zX
                        rFrame.Y = PY + TextBox12.Location.Y * zY
                        C1PdfDocument1.DrawString(FormatNumber(totalTaxableWage, 2), myFont12, System.Drawing.Brushes.Black, rFrame, fmt)

                        rFrame.Y = PY + TextBox13.Location.Y * zY
                        C1PdfDocument1.DrawString(TextBox13.Text, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)

                        rFrame = New RectangleF(PX, PY, 1000, 25)
                        fmt.LineAlignment = StringAlignment.Center
                        fmt.Alignment = StringAlignment.Near

                        rFrame.Y = PY + TextBox5.Location.Y * zY
                        rFrame.X = PX + TextBox5.Location.X * zX
                        C1PdfDocument1.DrawString(pageLineCtr.ToString, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)

                        rFrame.X = PX + TextBox6.Location.X * zX
                        C1PdfDocument1.DrawString(TextBox6.Text, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)

                        ' pageLineCtr is the current page number, printed beside the total-page
                        ' count from TextBox6.
                        C1PdfDocument1.NewPage()
                        pageLineCtr += 1

                        ' A new page starts blank, so the background and the whole header block
                        ' are drawn again.
                        C1PdfDocument1.DrawImage(pic, C1PdfDocument1.PageRectangle)
                        fmt.LineAlignment = StringAlignment.Center
                        fmt.Alignment = StringAlignment.Near
                        rFrame = New RectangleF(PX, PY, 1000, 25)

                        rFrame.Y = PY + TextBox1.Location.Y * zY
                        rFrame.X = PX + TextBox1.Location.X * zX
                        C1PdfDocument1.DrawString(TextBox1.Text, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)

                        rFrame.X = PX + TextBox2.Location.X * zX
                        C1PdfDocument1.DrawString(TextBox2.Text, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)

                        rFrame.X = PX + TextBox3.Location.X * zX
                        rFrame.Y = PY + TextBox3.Location.Y * zY
                        C1PdfDocument1.DrawString(TextBox3.Text, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)

                        rFrame.Y = PY + TextBox4.Location.Y * zY
                        C1PdfDocument1.DrawString(TextBox4.Text, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)

                        rFrame.Y = PY + TextBox14.Location.Y * zY
                        rFrame.X = PX + TextBox14.Location.X * zX
                        C1PdfDocument1.DrawString(TextBox14.Text, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)

                        rFrame.X = PX + TextBox15.Location.X * zX
                        C1PdfDocument1.DrawString(TextBox15.Text, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)
                        rFrame.X = PX + TextBox16.Location.X * zX
                        C1PdfDocument1.DrawString(TextBox16.Text, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)
                        rFrame.X = PX + TextBox17.Location.X * zX
                        C1PdfDocument1.DrawString(TextBox17.Text, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)

                        ' Resetting index moves the next row back to the first row position.
                        ' Resetting the subtotal starts the new page's sum.
                        index = 0
                        totalTaxableWage = 0
                    End If

                    rFrame = New RectangleF(PX, PY, 1000, 25)
                    fmt.LineAlignment = StringAlignment.Center
                    fmt.Alignment = StringAlignment.Near

                    ' Each row sits y_Step points below the one before it, counted from TextBox7's
                    ' scaled Y. The fourth row (index 3) lands 57 points lower. The step is
                    ' applied after scaling, so zY does not change it.
                    rFrame.Y = PY + TextBox7.Location.Y * zY + y_Step * index
                    rFrame.X = PX + TextBox7.Location.X * zX
                    ' Joining with an empty string turns a missing value into an empty text. Line
                    ' feeds are changed to carriage returns before the text is drawn.
                    C1PdfDocument1.DrawString((C1FlexGrid1.Item(nRows, 1) & "").Replace(vbLf, vbCr), myFont12, System.Drawing.Brushes.Black, rFrame, fmt)
                    rFrame.X = PX + TextBox8.Location.X * zX

                    C1PdfDocument1.DrawString(C1FlexGrid1.Item(nRows, 2).ToString.ToUpper, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)
                    rFrame.X = PX + TextBox10.Location.X * zX
                    C1PdfDocument1.DrawString(C1FlexGrid1.Item(nRows, 4).ToString.ToUpper, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)
                    rFrame.X = PX + TextBox11.Location.X * zX
                    C1PdfDocument1.DrawString(C1FlexGrid1.Item(nRows, 5).ToString.ToUpper, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)

                    rFrame = New RectangleF(PX, PY, 110, 25)
                    fmt.Alignment = StringAlignment.Far

                    ' Column 3 is the amount. It is drawn right-aligned at TextBox9's column and
                    ' added to the page subtotal below.
                    rFrame.Y = PY + TextBox9.Location.Y * zY + y_Step * index
                    rFrame.X = PX + TextBox9.Location.X * zX
                    C1PdfDocument1.DrawString(C1FlexGrid1.Item(nRows, 3).ToString, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)

                    totalTaxableWage += C1FlexGrid1.Item(nRows, 3)

                    index += 1
                Next
            End If

            ' Closes the last page, or the only page, which the in-loop break never reaches.
            rFrame = New RectangleF(PX, PY, 110, 25)
            fmt.Alignment = StringAlignment.Far

            rFrame.X = PX + TextBox12.Location.X * zX
            rFrame.Y = PY + TextBox12.Location.Y * zY
            C1PdfDocument1.DrawString(FormatNumber(totalTaxableWage, 2), myFont12, System.Drawing.Brushes.Black, rFrame, fmt)

            rFrame.Y = PY + TextBox13.Location.Y * zY
            C1PdfDocument1.DrawString(TextBox13.Text, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)

            rFrame = New RectangleF(PX, PY, 1000, 25)
            fmt.LineAlignment = StringAlignment.Center
            fmt.Alignment = StringAlignment.Near
            rFrame.Y = PY + TextBox5.Location.Y * zY
            rFrame.X = PX + TextBox5.Location.X * zX
            C1PdfDocument1.DrawString(pageLineCtr.ToString, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)

            rFrame.X = PX + TextBox6.Location.X * zX
            C1PdfDocument1.DrawString(TextBox6.Text, myFont12, System.Drawing.Brushes.Black, rFrame, fmt)

            ' The file is saved and then opened through StartAndWaitProcess. The Finally block
            ' deletes it after that call returns, or after any failure.
            C1PdfDocument1.Save(strPDFFileName)

            Call StartAndWaitProcess(strPDFFileName)

        Catch ex As Exception
            ' Any error in building, saving or opening the PDF ends up here as a message built
            ' from a resource-string prefix and the exception text.
            MsgBox(JJD_MM2126_N1.Lng.Locale.GetResourceString(1265592) & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally

            If File.Exists(strPDFFileName) Then
                My.Computer.FileSystem.DeleteFile(strPDFFileName)
            End If
            ' The image and both fonts are released whether printing succeeded or not.
            If pic IsNot Nothing Then pic.Dispose()
            myFont12.Dispose()
            myFont10.Dispose()
        End Try

    End Sub


#End Region
End Class
