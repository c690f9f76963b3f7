' Fills the form with the year, company details, state ID and state W-2 totals when it loads, then
' on Print draws those values over a background image into a PDF. PrintReport saves the PDF under
' the company's database folder, opens it through StartAndWaitProcess, and deletes the file when
' done. The load step must run first, because PrintReport parses every amount box as a number.
Imports C1.C1Pdf

Friend Class HI_HW_3

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub HI_HW_3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveInfomation()
    End Sub

    Private Sub RetrieveInfomation()
        Dim strState As String = Utility.g_strState
        Dim ytemp As String = g_Year
        Dim table_CompanyInfo As Hashtable = New Hashtable()
        TextBox1.Text = ytemp

        ' The hashtable is read with the integer keys 0 and 1. Key 0 goes to TextBox4 and key 1
        ' goes to TextBox2.
        RetrieveCompanyInfomation(table_CompanyInfo)
        TextBox4.Text = table_CompanyInfo(0)
        TextBox2.Text = table_CompanyInfo(1)

        TextBox3.Text = GetStateID(strState, PR_StateIDType._SWTID)

        Dim I_TotalPeople As Integer = 0
        Dim dTotalWages_TIPS As Decimal = 0
        Dim dTotalWages_NonTIPS As Decimal = 0
        ' The three totals start at zero and are read back after this call. The same year and
        ' state globals used above are passed in.
        RetrieveStateW2Information(I_TotalPeople, dTotalWages_TIPS, dTotalWages_NonTIPS, g_Year, Utility.g_strState)
        TextBox5.Text = I_TotalPeople.ToString
        ' With two decimals, FormatNumber adds group separators. For example, 12345.6 becomes
        ' "12,345.60". PrintReport strips those commas again.
        TextBox6.Text = FormatNumber(dTotalWages_TIPS, 2)
        TextBox7.Text = FormatNumber(dTotalWages_NonTIPS, 2)

        ' The remaining amount boxes are either "0.00" or copies of the non-tips total (TextBox10,
        ' 13, 16 and 17). They must hold parseable numbers, because PrintReport passes each one to
        ' Double.Parse.
        TextBox8.Text = "0.00"
        TextBox9.Text = "0.00"
        TextBox10.Text = TextBox7.Text
        TextBox11.Text = "0.00"
        TextBox12.Text = "0.00"
        TextBox13.Text = TextBox7.Text
        TextBox14.Text = "0.00"
        TextBox15.Text = "0.00"
        TextBox16.Text = TextBox7.Text
        TextBox17.Text = TextBox7.Text


    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub
    Private Sub PrintReport()
        Dim font9 As New Font(g_ChineseFont, 11)
        Dim font8 As New Font(g_ChineseFont, 9)
        Dim imageZ1 As Image
        Dim rect As RectangleF
        Dim sf As StringFormat
        Dim intX As Integer = 0
        Dim intY As Integer = 0
        Dim w3, h3 As Single
        Dim fpath, fpath3 As String
        C1PictureBox1.Focus()

        ' Clearing the document first keeps content from an earlier print out of this one.
        C1PdfDocument1.Clear()

        fpath = g_strDatabasePath & g_strMyCompanyID
        ' The company ID is appended to g_strDatabasePath with no separator. Only the file name
        ' gets a backslash.
        fpath3 = fpath & "\3.pdf"

        ' These factors scale on-screen control positions to page coordinates. For example, a box
        ' at X=400 and Y=200 is drawn at 290 and 142.
        w3 = 0.725
        h3 = 0.71
        rect = C1PdfDocument1.PageRectangle


        sf = New StringFormat

        Try
            imageZ1 = My.Resources.HI_hw3
            ' The form image fills the whole page and is drawn first, so every string drawn later
            ' lands on top of it.
            C1PdfDocument1.DrawImage(imageZ1, C1PdfDocument1.PageRectangle)

            sf.LineAlignment = System.Drawing.StringAlignment.Center
            sf.Alignment = System.Drawing.StringAlignment.Near

            ' This wide, left-aligned, vertically centred cell is used for the text fields. Only
            ' its X and Y move from field to field.
            rect = New RectangleF(intX, intY, 1000, 25)


            'F1
            rect.Y = intY + TextBox1.Location.Y * h3
            rect.X = intX + TextBox1.Location.X * w3
            C1PdfDocument1.DrawString(TextBox1.Text, font9, System.Drawing.Brushes.Black, rect, sf)
            rect.X = intX + TextBox2.Location.X * w3
            rect.Y = intY + TextBox2.Location.Y * h3
            C1PdfDocument1.DrawString(TextBox2.Text, font9, System.Drawing.Brushes.Black, rect, sf)
            rect.X = intX + TextBox3.Location.X * w3
            rect.Y = intY + TextBox3.Location.Y * h3
            ' The state ID is printed in upper case with its hyphens removed.
            C1PdfDocument1.DrawString(TextBox3.Text.ToUpper.Replace("-", ""), font9, System.Drawing.Brushes.Black, rect, sf)

            ' Y is left at TextBox3's row, so TextBox4 prints on that same line at its own column.
            rect.X = intX + TextBox4.Location.X * w3
            C1PdfDocument1.DrawString(TextBox4.Text, font9, System.Drawing.Brushes.Black, rect, sf)
            rect.X = intX + TextBox5.Location.X * w3
            rect.Y = intY + TextBox5.Location.Y * h3
            C1PdfDocument1.DrawString(TextBox5.Text, font9, System.Drawing.Brushes.Black, rect, sf)

            ' The mark is drawn only when the box is checked.
            If CheckBox1.Checked Then
                rect.Y = intY + CheckBox1.Location.Y * h3
                rect.X = intX + CheckBox1.Location.X * w3
                C1PdfDocument1.DrawString("X", font9, System.Drawing.Brushes.Black, rect, sf)
            End If

            rect.X = intX + TextBox18.Location.X * w3
            rect.Y = intY + TextBox18.Location.Y * h3
            C1PdfDocument1.DrawString(TextBox18.Text, font9, System.Drawing.Brushes.Black, rect, sf)
            rect.X = intX + TextBox19.Location.X * w3
            rect.Y = intY + TextBox19.Location.Y * h3
            C1PdfDocument1.DrawString(TextBox19.Text, font9, System.Drawing.Brushes.Black, rect, sf)

            ' TextBox20 keeps TextBox19's row and changes only its column.
            rect.X = intX + TextBox20.Location.X * w3
            C1PdfDocument1.DrawString(TextBox20.Text, font9, System.Drawing.Brushes.Black, rect, sf)
            rect.X = intX + TextBox21.Location.X * w3
            rect.Y = intY + TextBox21.Location.Y * h3
            C1PdfDocument1.DrawString(TextBox21.Text, font9, System.Drawing.Brushes.Black, rect, sf)


            ' Amounts use a narrower cell with right alignment, so their last digits line up. X
            ' stays at TextBox6's column for boxes 6, 7, 10 through 13, 16 and 17.
            rect = New RectangleF(intX, intY, 80, 25)
            sf.Alignment = System.Drawing.StringAlignment.Far

            rect.X = intX + TextBox6.Location.X * w3
            rect.Y = intY + TextBox6.Location.Y * h3
            ' Double.Parse accepts group separators, so "12,345.60" reads as 12345.6. It is
            ' reformatted and its commas are removed, giving "12345.60". Text that is not a number
            ' throws here, which skips the save and open steps.
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox6.Text), 2).ToString.Replace(",", ""), font9, System.Drawing.Brushes.Black, rect, sf)
            rect.Y = intY + TextBox7.Location.Y * h3
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox7.Text), 2).ToString.Replace(",", ""), font9, System.Drawing.Brushes.Black, rect, sf)
            rect.Y = intY + TextBox10.Location.Y * h3
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox10.Text), 2).ToString.Replace(",", ""), font9, System.Drawing.Brushes.Black, rect, sf)
            rect.Y = intY + TextBox11.Location.Y * h3
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox11.Text), 2).ToString.Replace(",", ""), font9, System.Drawing.Brushes.Black, rect, sf)
            rect.Y = intY + TextBox12.Location.Y * h3
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox12.Text), 2).ToString.Replace(",", ""), font9, System.Drawing.Brushes.Black, rect, sf)
            rect.Y = intY + TextBox13.Location.Y * h3
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox13.Text), 2).ToString.Replace(",", ""), font9, System.Drawing.Brushes.Black, rect, sf)

            rect.Y = intY + TextBox16.Location.Y * h3
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox16.Text), 2).ToString.Replace(",", ""), font9, System.Drawing.Brushes.Black, rect, sf)
            rect.Y = intY + TextBox17.Location.Y * h3
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox17.Text), 2).ToString.Replace(",", ""), font9, System.Drawing.Brushes.Black, rect, sf)

            ' The second column is taken from TextBox8 and holds boxes 8, 9, 14 and 15.
            rect.X = intX + TextBox8.Location.X * w3
            rect.Y = intY + TextBox8.Location.Y * h3
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox8.Text), 2).ToString.Replace(",", ""), font9, System.Drawing.Brushes.Black, rect, sf)
            rect.Y = intY + TextBox9.Location.Y * h3
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox9.Text), 2).ToString.Replace(",", ""), font9, System.Drawing.Brushes.Black, rect, sf)
            rect.Y = intY + TextBox14.Location.Y * h3
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox14.Text), 2).ToString.Replace(",", ""), font9, System.Drawing.Brushes.Black, rect, sf)
            rect.Y = intY + TextBox15.Location.Y * h3
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox15.Text), 2).ToString.Replace(",", ""), font9, System.Drawing.Brushes.Black, rect, sf)

            C1PdfDocument1.Save(fpath3)

            ' The PDF is opened before the Finally block deletes it. It stays on disk only while
            ' this call runs.
            StartAndWaitProcess(fpath3)

        Catch ex As Exception
            ' Process failed
            MsgBox(".Net Framework run failure in printing report-HI_HW_3." & vbCrLf & "Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The file is removed whether printing succeeded or failed, so no copy is left in the
            ' company folder.
            If System.IO.File.Exists(fpath3) Then My.Computer.FileSystem.DeleteFile(fpath3)
            font9.Dispose()
            font8.Dispose()
            sf.Dispose()
        End Try
    End Sub

End Class
