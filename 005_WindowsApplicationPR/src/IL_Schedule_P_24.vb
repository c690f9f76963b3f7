Partial Class IL_Schedule_P_24
    ''' <summary>
    ''' Closing the form is the only action; nothing is saved.
    ''' </summary>
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub IL_Schedule_P_24_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        ' Only years 2024 to 2026 have a background scan, so any other g_Year leaves the picture
        ' box with its existing image.
        Select Case g_Year
            Case 2026
                C1PictureBox1.BackgroundImage = My.Resources.IL_Schedule_P_26

            Case 2025
                C1PictureBox1.BackgroundImage = My.Resources.IL_Schedule_P_25
            Case 2024
                C1PictureBox1.BackgroundImage = My.Resources.IL_Schedule_P_24

        End Select

        ' Runs after the background is set, so the header text boxes and the grid are filled once
        ' each time the form loads.
        Call RetrieveInfomation()

    End Sub


    Private Sub RetrieveInfomation()

        Dim Year As String = g_Year
        Dim Quarter As String = g_Quarter

        ' Period_0 is the first day of the quarter. For example, quarter 2 gives month 3*2-2 = 4,
        ' which is April 1. A quarter outside 1 to 4 gives an invalid month, and the Date
        ' constructor throws.
        Dim Period_0 As Date = New Date(Val(Year), 3 * Val(Quarter) - 2, 1)
        ' Period_1 is the first day of the quarter's third month: April plus 2 gives June 1.
        Dim Period_1 As Date = New Date(Period_0.Year, Period_0.Month + 2, 1)

        Dim Period_3 As Date = Period_1
        ' Period_2 is the quarter's last day: June 1 plus one month is July 1, and minus one day
        ' gives June 30.
        Dim Period_2 As Date = Period_3.AddMonths(1).AddDays(-1)


        Dim CompanyInformation As Hashtable = New Hashtable

        Call RetrieveCompanyInfomation(CompanyInformation)

        ' RetrieveCompanyInfomation fills keys 0 and 1. Key 1 goes to TextBox1 and key 0 to
        ' TextBox2.
        TextBox1.Text = CompanyInformation(1)
        TextBox2.Text = CompanyInformation(0)
        TextBox3.Text = Year & "-" & Quarter

        ' The grid is filled for the whole quarter, from its first day through its last.
        Call IL_Schedule_P_Information(C1FlexGrid1, Period_0, Period_2, 0)


    End Sub


    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click

        Call PrintReport()

    End Sub


    Private Sub PrintReport()



        Dim ForeFont As Font = New Font("Arial", 11)

        C1PictureBox1.Focus()

        C1PdfDocument1.Clear()


        ' The file name is fixed per company, so every print overwrites the same temporary PDF.
        Dim FileName As String = g_strDatabasePath & g_strMyCompanyID & "_Temporary_"

        Dim PdfFileName As String = FileName & ".pdf"

        Dim LeftMargin As Integer = 0
        Dim RowMargin As Integer = 0
        ' These ratios map on-screen control positions onto PDF page points. For example, a text
        ' box at X=400 is drawn at 400*0.725 = 290.
        Dim X_ratio As Single = 725 / 1000
        Dim Y_ratio As Single = 710 / 1000


        Dim rect As RectangleF = C1PdfDocument1.PageRectangle()

        Dim strFormat As New StringFormat()

        Try
            ' A scrolled panel shifts child locations, so scrolling back to the origin keeps the
            ' text box coordinates used below relative to the form's top.
            If C1PictureBox1.Bounds.Location.Y < 0 Then
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            Dim img As Image = Nothing
            Select Case g_Year
                Case 2026
                    ' The 2026 background is read from the payroll image folder, while earlier
                    ' years come from embedded resources.
                    img = System.Drawing.Image.FromFile(g_strPayrollImagePath & IO.Path.Combine("年度文件", "Form_Ref_IL", "IL_Schedule_P_26.jpg"))
                Case 2025
                    img = My.Resources.IL_Schedule_P_25
                Case 2024
                    img = My.Resources.IL_Schedule_P_24

            End Select
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            strFormat.LineAlignment = StringAlignment.Center
            strFormat.Alignment = StringAlignment.Near

            '-----------first page print----------------
            rect = New RectangleF(LeftMargin, RowMargin, 1000, 25)

            ' On the first page only, the period text is raised 5 points. The repeated header on
            ' later pages has no such offset.
            rect.Y = RowMargin + TextBox3.Location.Y * Y_ratio - 5
            rect.X = LeftMargin + TextBox3.Location.X * X_ratio
            C1PdfDocument1.DrawString(TextBox3.Text, ForeFont, Brushes.Black, rect,
                                      strFormat)

            rect.Y = RowMargin + TextBox1.Location.Y * Y_ratio
            rect.X = LeftMargin + TextBox1.Location.X * X_ratio
            C1PdfDocument1.DrawString(TextBox1.Text, ForeFont, Brushes.Black, rect,
                                      strFormat)

            rect.X = LeftMargin + TextBox2.Location.X * X_ratio
            C1PdfDocument1.DrawString(TextBox2.Text, ForeFont, Brushes.Black, rect,
                                      strFormat)


            Dim ColumnCount As Integer = 0
            Dim PartIncrement As Integer = 16
            Dim ColumnIncrement As Single = 0

            For i As Integer = 0 To C1FlexGrid1.Rows.Count - 1

                ' Each page holds 34 grid rows. The 35th row starts a new page that repeats the
                ' background and the three header fields, and the row counter restarts at the top.
                If ColumnCount = 34 Then
                    '建立新頁

                    C1PdfDocument1.NewPage()

                    C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

                    rect = New RectangleF(LeftMargin, RowMargin, 1000, 25)

                    strFormat.LineAlignment = StringAlignment.Center
                    strFormat.Alignment = StringAlignment.Near


                    rect.Y = RowMargin + TextBox3.Location.Y * Y_ratio
                    rect.X = LeftMargin + TextBox3.Location.X * X_ratio
                    C1PdfDocument1.DrawString(TextBox3.Text, ForeFont, Brushes.Black, rect,
                                              strFormat)
                    rect.Y = RowMargin + TextBox1.Location.Y * Y_ratio
                    rect.X = LeftMargin + TextBox1.Location.X * X_ratio
                    C1PdfDocument1.DrawString(TextBox1.Text, ForeFont, Brushes.Black, rect,
                                              strFormat)
                    rect.X = LeftMargin + TextBox2.Location.X * X_ratio
                    C1PdfDocument1.DrawString(TextBox2.Text, ForeFont, Brushes.Black, rect,
                                              strFormat)

                    ColumnCount = 0
                    ColumnIncrement = 0

                End If

                rect = New RectangleF(LeftMargin, RowMargin, 1000, 25)


                strFormat.LineAlignment = StringAlignment.Center
                strFormat.Alignment = StringAlignment.Near


                ' Each row is drawn 16 points below the previous one. For example, the sixth row
                ' on a page (ColumnCount 5) sits 80 points under TextBox4's scaled Y.
                rect.Y = RowMargin + TextBox4.Location.Y * Y_ratio + PartIncrement * ColumnCount
                rect.X = LeftMargin + TextBox4.Location.X * X_ratio
                ' Calling ToString on an empty cell raises an exception, which the Catch block
                ' reports. Column 2 uses Convert.ToString, which yields empty text instead.
                C1PdfDocument1.DrawString(C1FlexGrid1(i, 1).ToString(), ForeFont, Brushes.Black, rect,
                                          strFormat)

                rect.X = LeftMargin + TextBox5.Location.X * X_ratio
                C1PdfDocument1.DrawString(Convert.ToString(C1FlexGrid1(i, 2)).Replace(",", ""), ForeFont, Brushes.Black, rect,
                                          strFormat)

                '==========================================================================


                rect = New RectangleF(LeftMargin, RowMargin, 90, 25)

                strFormat.Alignment = StringAlignment.Far

                rect.Y = RowMargin + TextBox6.Location.Y * Y_ratio + PartIncrement * ColumnCount
                rect.X = LeftMargin + TextBox6.Location.X * X_ratio
                ' FormatNumber rounds to two decimals, and the commas are then stripped. For
                ' example, 1234.5 becomes "1,234.50" and then "1234.50".
                C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1(i, 3), 2).ToString.Replace(",", ""), ForeFont, Brushes.Black, rect,
                                          strFormat)

                rect.X = LeftMargin + TextBox7.Location.X * X_ratio
                C1PdfDocument1.DrawString(FormatNumber(C1FlexGrid1(i, 4), 2).ToString.Replace(",", ""), ForeFont, Brushes.Black, rect,
                                          strFormat)
                ColumnCount += 1

            Next

            ' The PDF is saved first so the external process can open it.
            C1PdfDocument1.Save(PdfFileName)

            StartAndWaitProcess(PdfFileName)


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)

        Finally
            If System.IO.File.Exists(PdfFileName) Then
                ' Runs whether or not an error occurred, after StartAndWaitProcess has returned,
                ' so the temporary PDF does not stay on disk.
                My.Computer.FileSystem.DeleteFile(PdfFileName)
            End If

        End Try

    End Sub

End Class
