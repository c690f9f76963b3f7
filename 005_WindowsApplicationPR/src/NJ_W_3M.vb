' Fills a form with the year, company details, a state ID, state W-2 totals (employee count, wages
' and tax) and preparer details, and lets the user edit them before printing. Printing draws an
' embedded background image over a C1Pdf page and writes each box's text at the box's on-screen
' position, scaled by two fixed factors. Load must run first, since printing reads the boxes and
' parses the wage and tax boxes as numbers. The PDF is saved under the company's database folder,
' handed to StartAndWaitProcess, then deleted.
Imports C1.C1Pdf
Friend Class NJ_W_3M

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' PrintReport reads these boxes rather than the data source, so any edits the user makes after
    ''' loading are what get printed.
    ''' </summary>
    Private Sub AZ_A1_R_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VisualStyle = g_ProgramVisualStyle
        TextBox5.Text = g_Year.ToString 'Year
        Call RetrieveInfomation()
    End Sub

    Private Sub RetrieveInfomation()
        Dim k_EMP As Integer = 0
        Dim w_Wages As Decimal = 0
        Dim w_tax As Decimal = 0
        Dim CompanyInfoHT As New Hashtable
        Call RetrieveCompanyInfomation(CompanyInfoHT)

        TextBox6.Text = CompanyInfoHT.Item(1) 'ª×èÍ¡¨.
        TextBox7.Text = CompanyInfoHT.Item(2) 'ãºàÊÃ治.
        TextBox8.Text = CompanyInfoHT.Item(3) 'ÊÒ¢Ò
        TextBox9.Text = CompanyInfoHT.Item(5) & " " & CompanyInfoHT.Item(6) & " " & CompanyInfoHT.Item(7)
        TextBox4.Text = GetStateID(g_strState, PR_StateIDType._SWTID)

        ' The three locals start at zero and are shown as they stand after this call.
        Call RetrieveStateW2Information(k_EMP, w_Wages, w_tax, g_Year, g_strState)

        TextBox10.Text = k_EMP.ToString
        ' Two decimal places are always shown here. For example, 12345.6 becomes "12,345.60" under
        ' a culture that groups digits with commas.
        TextBox11.Text = FormatNumber(w_Wages, 2)
        TextBox12.Text = FormatNumber(w_tax, 2)

        Dim PreparerInfoHT As New Hashtable
        Call RetrievePreparerInformation(PreparerInfoHT)
        TextBox1.Text = PreparerInfoHT.Item(13)
        TextBox2.Text = PreparerInfoHT.Item(15)
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Call PrintReport()
    End Sub

    Private Sub PrintReport()
        Dim normalFont As New Font(g_ProgFont, 11)
        Dim SmallFont As New Font(g_ProgFont, 9)
        Dim TopicCompany As New Font(g_ProgFont, 14, FontStyle.Bold)
        C1PictureBox1.Focus()
        ' Clear empties the document, so a second print starts from a blank page instead of adding
        ' to the previous output.
        C1PdfDocument1.Clear()

        Dim PictureBackground, filename As String
        ' The database path, company ID and fixed suffix are joined with no separator added
        ' between them.
        PictureBackground = g_strDatabasePath & g_strMyCompanyID & "PAY_ORG_13"
        filename = PictureBackground & "\" & "W_2_State.pdf"
        'do not change value
        Dim iLeft As Integer = 0
        Dim iTop As Integer = 0

        ' These factors map form coordinates onto the page. For example, a box at X=200, Y=100
        ' prints at 145, 71.5.
        Dim OB_Pos1 As Single = 0.725
        Dim OB_Pos2 As Single = 0.715
        Dim rctPage As RectangleF = C1PdfDocument1.PageRectangle
        Dim strfmt As New StringFormat()
        Dim img As Image = Nothing
        Try
            img = My.Resources.NJ_W_3M
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            strfmt.LineAlignment = StringAlignment.Center
            strfmt.Alignment = StringAlignment.Near
            ' The wide 1000 by 25 band, with near alignment, lets text run left to right from the
            ' scaled point and centres it on a 25-unit line.
            rctPage = New RectangleF(iLeft, iTop, 1000, 25)

            rctPage.X = iLeft + TextBox5.Location.X * OB_Pos1
            rctPage.Y = iTop + TextBox5.Location.Y * OB_Pos2
            C1PdfDocument1.DrawString(TextBox5.Text, TopicCompany, Brushes.Black, rctPage, strfmt)
            rctPage.Y = iTop + TextBox4.Location.Y * OB_Pos2
            rctPage.X = iLeft + TextBox4.Location.X * OB_Pos1
            C1PdfDocument1.DrawString(TextBox4.Text, normalFont, Brushes.Black, rctPage, strfmt)

            rctPage.X = iLeft + TextBox6.Location.X * OB_Pos1
            rctPage.Y = iTop + TextBox6.Location.Y * OB_Pos2
            C1PdfDocument1.DrawString(TextBox6.Text, normalFont, Brushes.Black, rctPage, strfmt)
            ' Only Y changes, so TextBox7 through TextBox9 print in TextBox6's column wherever
            ' they sit horizontally.
            rctPage.Y = iTop + TextBox7.Location.Y * OB_Pos2
            C1PdfDocument1.DrawString(TextBox7.Text, normalFont, Brushes.Black, rctPage, strfmt)
            rctPage.Y = iTop + TextBox8.Location.Y * OB_Pos2
            C1PdfDocument1.DrawString(TextBox8.Text, normalFont, Brushes.Black, rctPage, strfmt)
            rctPage.Y = iTop + TextBox9.Location.Y * OB_Pos2
            C1PdfDocument1.DrawString(TextBox9.Text, normalFont, Brushes.Black, rctPage, strfmt)

            rctPage.X = iLeft + TextBox2.Location.X * OB_Pos1
            rctPage.Y = iTop + TextBox2.Location.Y * OB_Pos2
            C1PdfDocument1.DrawString(TextBox2.Text, normalFont, Brushes.Black, rctPage, strfmt)
            ' TextBox3 is not filled on load, so it prints only what the user typed.
            rctPage.X = iLeft + TextBox3.Location.X * OB_Pos1
            rctPage.Y = iTop + TextBox3.Location.Y * OB_Pos2
            C1PdfDocument1.DrawString(TextBox3.Text, normalFont, Brushes.Black, rctPage, strfmt)
            rctPage.X = iLeft + TextBox1.Location.X * OB_Pos1
            rctPage.Y = iTop + TextBox1.Location.Y * OB_Pos2
            C1PdfDocument1.DrawString(TextBox1.Text, normalFont, Brushes.Black, rctPage, strfmt)

            ' Each checked box prints an "X" at its own scaled position. Unchecked boxes print
            ' nothing.
            If CheckBox1.Checked = True Then
                rctPage.Y = iTop + CheckBox1.Location.Y * OB_Pos2
                rctPage.X = iLeft + CheckBox1.Location.X * OB_Pos1
                C1PdfDocument1.DrawString("X", normalFont, Brushes.Black, rctPage, strfmt)
            End If
            If CheckBox2.Checked = True Then
                rctPage.Y = iTop + CheckBox2.Location.Y * OB_Pos2
                rctPage.X = iLeft + CheckBox2.Location.X * OB_Pos1
                C1PdfDocument1.DrawString("X", normalFont, Brushes.Black, rctPage, strfmt)
            End If
            If CheckBox3.Checked = True Then
                rctPage.Y = iTop + CheckBox3.Location.Y * OB_Pos2
                rctPage.X = iLeft + CheckBox3.Location.X * OB_Pos1
                C1PdfDocument1.DrawString("X", normalFont, Brushes.Black, rctPage, strfmt)
            End If
            ' The narrower 80-unit band with far alignment right-aligns the figures, so their
            ' right edge falls 80 units past the scaled point.
            rctPage = New RectangleF(iLeft, iTop, 80, 25)

            strfmt.Alignment = StringAlignment.Far
            rctPage.X = iLeft + TextBox10.Location.X * OB_Pos1
            rctPage.Y = iTop + TextBox10.Location.Y * OB_Pos2
            C1PdfDocument1.DrawString(TextBox10.Text, normalFont, Brushes.Black, rctPage, strfmt)

            ' X stays at TextBox10's column, so the amounts line up under the count.
            rctPage.Y = iTop + TextBox11.Location.Y * OB_Pos2
            ' The text is parsed back and reformatted, then ".00" is stripped. For example,
            ' "12,345.00" prints as "12,345", while "12,345.50" stays as it is. Non-numeric text
            ' throws and is caught below.
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox11.Text), 2).ToString.Replace(".00", ""), normalFont, Brushes.Black, rctPage, strfmt)
            rctPage.Y = iTop + TextBox12.Location.Y * OB_Pos2
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox12.Text), 2).ToString.Replace(".00", ""), normalFont, Brushes.Black, rctPage, strfmt)

            ' Everything before the last slash or backslash is created as a folder, so the save
            ' does not fail on a missing directory.
            IO.Directory.CreateDirectory(filename.Substring(0, filename.LastIndexOfAny({"\"c, "/"c})))
            C1PdfDocument1.Save(filename)
            ' The Finally block deletes the file as soon as this call returns.
            StartAndWaitProcess(filename)
        Catch fx As Exception
            MsgBox("Error Creating Report : " & fx.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Cleanup runs on both success and error, so no report file is left behind and the
            ' image and fonts are released.
            If System.IO.File.Exists(filename) Then
                My.Computer.FileSystem.DeleteFile(filename)
            End If
            If img IsNot Nothing Then img.Dispose()
            normalFont.Dispose()
            SmallFont.Dispose()
            TopicCompany.Dispose()
        End Try

    End Sub

End Class
