''' <summary>
''' A ribbon form that fills its text boxes on load with company details, a state ID and state W2
''' totals for the current year and state. On Print, it draws those values over a page-sized
''' background image in a PDF and passes the file to StartAndWaitProcess. Loading reads shared
''' globals and helper results. Printing reads only the text boxes, so anything edited on screen is
''' what appears on the page. Each box's position on the form decides where its value lands.
''' </summary>
Friend Class OH_IT_3
    Inherits C1.Win.C1Ribbon.C1RibbonForm
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    Private Sub ActPrint_Click(sender As System.Object, e As System.EventArgs) Handles ActPrint.Click
        Call PrintReport()
    End Sub

    Private Sub OH_IT_3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' This runs on every load, so the boxes always start from the current globals rather than
        ' from earlier edits.
        Call RetrieveInfomation()
    End Sub

    Private Sub RetrieveInfomation()
        Dim i_strState As String = g_strState
        Dim l_htbAME As New Hashtable
        TextBox1.Text = g_Year
        ' The helper fills the hashtable under the integer keys read below. A missing key yields
        ' Nothing, which shows as an empty box, and the address line still gets its ", "
        ' separators.
        Call RetrieveCompanyInfomation(l_htbAME)

        TextBox4.Text = l_htbAME(0) 'Company Phone
        TextBox2.Text = l_htbAME(1) 'Company Fedrall EIN
        TextBox9.Text = l_htbAME(3) 'Company state unemployed ID number
        TextBox10.Text = l_htbAME(5) & ", " & l_htbAME(6) & ", " & l_htbAME(7) 'Issuer Address
        TextBox3.Text = GetStateID(i_strState, PR_StateIDType._SWTID)
        'W2
        Dim l_iEMPQTY As Integer = 0
        Dim l_dblTotalSDI As Decimal = 0
        Dim l_dblTotalSUI As Decimal = 0
        ' The three totals start at zero and are read back after this call, so they stay zero
        ' unless the helper writes them.
        RetrieveStateW2Information(l_iEMPQTY, l_dblTotalSDI, l_dblTotalSUI, g_Year, g_strState)
        TextBox5.Text = l_iEMPQTY.ToString ' Number of Employee
        TextBox6.Text = FormatNumber(l_dblTotalSDI, 2) ' Total state disbility insurance
        TextBox7.Text = FormatNumber(l_dblTotalSUI, 2) ' Total state unemployed
        TextBox8.Text = Retrieve_From_W_2_OH_SDT_Infomation(g_Year)
    End Sub

    Private Sub PrintReport()
        Dim fontt As Font = New Font("Arial", 11)
        Dim fontSmall As Font = New Font("Arial", 9)        ' select font
        Dim strFileName As String
        C1PictureBox1.Focus()
        C1PdfDocument1.Clear()
        ' The PDF path is the database path, company ID and database name with ".pdf" appended;
        ' the Finally block deletes the file again.
        Dim strDataFile As String = g_strDatabasePath & g_strMyCompanyID & g_DataBaseName
        strFileName = strDataFile & ".pdf"
        Dim LeftMargin As Integer
        Dim TopMargin As Integer
        Dim l_fltOffSetX As Single
        Dim l_fltOffSetY As Single

        LeftMargin = 0
        TopMargin = 0
        ' These factors scale form pixel positions to page coordinates; for example, a box at
        ' X=200, Y=100 is drawn at 145, 71.
        l_fltOffSetX = 0.725
        l_fltOffSetY = 0.71
        Dim rect As System.Drawing.RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As StringFormat = New StringFormat
        Dim imageDataBlackAndWhite As System.Drawing.Image = Nothing
        Try
            With C1PdfDocument1
                imageDataBlackAndWhite = My.Resources.OH_IT_3
                ' The image is stretched over the whole page first, so the text drawn afterwards
                ' sits on top of it.
                .DrawImage(imageDataBlackAndWhite, C1PdfDocument1.PageRectangle)
                sf.LineAlignment = StringAlignment.Center
                sf.Alignment = StringAlignment.Near
                rect = New RectangleF(LeftMargin, TopMargin, 1000, 25)
                rect.Y = TopMargin + (TextBox1.Location.Y * l_fltOffSetY)
                rect.X = LeftMargin + (TextBox1.Location.X * l_fltOffSetX)
                C1PdfDocument1.DrawString(TextBox1.Text, fontt, Brushes.Black, rect, sf)

                rect.X = LeftMargin + (TextBox2.Location.X * l_fltOffSetX)
                rect.Y = TopMargin + (TextBox2.Location.Y * l_fltOffSetY)
                C1PdfDocument1.DrawString(TextBox2.Text, fontt, Brushes.Black, rect, sf)

                ' Later draws reset only the coordinate that changes, so order matters. TextBox9
                ' and TextBox10 reuse TextBox2's X, and TextBox4 reuses TextBox3's Y.
                rect.Y = TopMargin + (TextBox9.Location.Y * l_fltOffSetY)
                C1PdfDocument1.DrawString(TextBox9.Text, fontt, Brushes.Black, rect, sf)
                rect.Y = TopMargin + (TextBox10.Location.Y * l_fltOffSetY)
                C1PdfDocument1.DrawString(TextBox10.Text, fontt, Brushes.Black, rect, sf)

                rect.X = LeftMargin + (TextBox3.Location.X * l_fltOffSetX)
                rect.Y = TopMargin + (TextBox3.Location.Y * l_fltOffSetY)
                C1PdfDocument1.DrawString(TextBox3.Text, fontt, Brushes.Black, rect, sf)
                rect.X = LeftMargin + (TextBox4.Location.X * l_fltOffSetX)
                C1PdfDocument1.DrawString(TextBox4.Text, fontt, Brushes.Black, rect, sf)
                rect.X = LeftMargin + (TextBox5.Location.X * l_fltOffSetX)
                rect.Y = TopMargin + (TextBox5.Location.Y * l_fltOffSetY)
                C1PdfDocument1.DrawString(TextBox5.Text, fontt, Brushes.Black, rect, sf)
                ' Amounts get a narrower 80-unit box aligned Far, so they end at each box's scaled
                ' X plus 80. TextBox7 and TextBox8 reuse TextBox6's X.
                rect = New RectangleF(LeftMargin, TopMargin, 80, 25)
                sf.Alignment = StringAlignment.Far
                rect.X = LeftMargin + (TextBox6.Location.X * l_fltOffSetX)
                rect.Y = TopMargin + (TextBox6.Location.Y * l_fltOffSetY)
                ' The text is parsed back to a number and reformatted to two decimals. Text that
                ' does not parse throws into the Catch, so nothing is saved.
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox6.Text), 2).ToString().Replace("$", ""), fontt, Brushes.Black, rect, sf)
                rect.Y = TopMargin + (TextBox7.Location.Y * l_fltOffSetY)
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox7.Text), 2).ToString().Replace("$", ""), fontt, Brushes.Black, rect, sf)
                rect.Y = TopMargin + (TextBox8.Location.Y * l_fltOffSetY)
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox8.Text), 2).ToString().Replace("$", ""), fontt, Brushes.Black, rect, sf)

                ' Save must come before the viewer call, because StartAndWaitProcess is given the
                ' saved file.
                C1PdfDocument1.Save(strFileName)
                StartAndWaitProcess(strFileName)
            End With
        Catch ex As Exception
            MsgBox("Exportic Error - " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The existence check covers failures before Save, when no file was written.
            If System.IO.File.Exists(strFileName) Then
                My.Computer.FileSystem.DeleteFile(strFileName)
            End If
            sf.Dispose()
            fontSmall.Dispose()
            fontt.Dispose()
            If imageDataBlackAndWhite IsNot Nothing Then imageDataBlackAndWhite.Dispose()
        End Try

    End Sub

End Class
