''' <summary>
''' Builds a Georgia G-1003 summary from company and state W-2 data and exports it as a PDF. On
''' load, RetrieveInfomation fills the form's text boxes from the company record, the state ID
''' lookup and the state W-2 totals for the global year and state. On print, each box's text is
''' drawn onto a background image of the form at its on-screen position, scaled to page coordinates.
''' The PDF is saved, handed to StartAndWaitProcess, and then deleted, even if drawing failed.
''' </summary>
Friend Class GA_G_1003
#Region "Cancel"
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click

        Me.Close()

    End Sub
#End Region
#Region "Load Information"
    Private Sub GA_G_1003_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.VisualStyle = Utility.g_ProgramVisualStyle
        ' The style is applied before the boxes are filled, so the data loads into an already
        ' styled form.
        RetrieveInfomation()

    End Sub
    ''' <summary>
    ''' Reads everything from the globals g_Year and g_strState, so the form always reflects the
    ''' session's current year and state.
    ''' </summary>
    Private Sub RetrieveInfomation()

        Dim hstbCompanyInfo As Hashtable = New Hashtable
        Dim l_strYear As String = g_Year
        Dim l_strState As String = g_strState
        Dim l_lngWages As Decimal
        Dim l_lngFITWH As Decimal
        Dim L_lngStateWageCount As Integer

        Call RetrieveCompanyInfomation(hstbCompanyInfo)
        TextBox1.Text = CStr(hstbCompanyInfo(1)) 'Company Name
        TextBox2.Text = CStr(hstbCompanyInfo(3)) 'Company Address
        ' Keys 5, 6 and 7 are joined as "City, ST Zip", for example "Atlanta, GA 30301".
        TextBox3.Text = hstbCompanyInfo(5) & ", " & hstbCompanyInfo(6) & " " & hstbCompanyInfo(7) 'Company City, State Zip

        TextBox5.Text = hstbCompanyInfo(0) 'Company State ID Number
        TextBox4.Text = GetStateID(l_strState, PR_StateIDType._SWTID) ' Company Employer's State Number
        TextBox6.Text = l_strYear

        ' The count and totals start at zero, so the boxes show 0 and 0.00 if the retrieval adds
        ' nothing.
        L_lngStateWageCount = 0
        l_lngFITWH = 0
        l_lngWages = 0
        Call RetrieveStateW2Information(L_lngStateWageCount, l_lngFITWH, l_lngWages, l_strYear, l_strState)
        TextBox7.Text = L_lngStateWageCount.ToString
        ' FormatNumber rounds to two decimals with the current culture's grouping, for example
        ' 1234.5 becomes 1,234.50 under en-US.
        TextBox8.Text = FormatNumber(l_lngFITWH, 2) ' Company's Total State Income Tax Withheld
        TextBox9.Text = FormatNumber(l_lngWages, 2) ' Company's Total State Wages

    End Sub
#End Region
#Region "Print PDF"

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click

        Dim l_fileName As String
        Dim l_TempPDFfilename As String
        Dim G_F1003_BaseFont As New Font("Arial", 11)
        Dim G_F1003_BaseFont10 As New Font("Arial", 9)

        C1PictureBox1.Focus()
        ' Clearing first means a repeated click draws onto a fresh page instead of adding to the
        ' previous output.
        C1PdfDocument1.Clear()

        l_fileName = g_strDatabasePath & g_strMyCompanyID & "_GA_G_1003.pdf"
        l_TempPDFfilename = l_fileName

        Dim x0 As Integer = 0
        Dim y0 As Integer = 0
        ' A form location is multiplied by these factors to give page coordinates, for example
        ' X=400 becomes 400 × 0.725 = 290.
        Const XSCALE As Single = 0.725
        Const YSCALE As Single = 0.715

        Dim rc As RectangleF = C1PdfDocument1.PageRectangle

        Dim sf As New StringFormat
        Dim l_bitmap As System.Drawing.Image

        Try
            l_bitmap = My.Resources.Resources.GA_G1003
            ' The form image fills the whole page and is drawn first, so every field is written on
            ' top of it.
            C1PdfDocument1.DrawImage(l_bitmap, C1PdfDocument1.PageRectangle)

            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            '' Company Name
            rc = New RectangleF(x0, y0, 1000, 25)
            rc.Y = y0 + TextBox1.Location.Y * YSCALE
            rc.X = x0 + TextBox1.Location.X * XSCALE
            ' Mid keeps at most the first 25 characters so long names stay inside the printed box.
            C1PdfDocument1.DrawString(Mid(TextBox1.Text, 1, 25), G_F1003_BaseFont10, Brushes.Black, rc, sf)

            '' Company Address
            rc.Y = y0 + TextBox2.Location.Y * YSCALE
            ' Only Y changes here, so the address reuses the X position set for the company name.
            C1PdfDocument1.DrawString(Mid(TextBox2.Text, 1, 25), G_F1003_BaseFont10, Brushes.Black, rc, sf)

            '' Company City, State Zip
            rc.Y = y0 + TextBox3.Location.Y * YSCALE
            C1PdfDocument1.DrawString(Mid(TextBox3.Text, 1, 25), G_F1003_BaseFont10, Brushes.Black, rc, sf)

            '' Company State ID
            rc.Y = y0 + TextBox4.Location.Y * YSCALE
            rc.X = x0 + TextBox4.Location.X * XSCALE
            C1PdfDocument1.DrawString(TextBox4.Text, G_F1003_BaseFont, Brushes.Black, rc, sf)

            '' Company Employer's State Number
            rc.X = x0 + TextBox5.Location.X * XSCALE
            ' Y is kept from TextBox4, so fields 4 to 7 print on one row and only their X
            ' positions differ.
            C1PdfDocument1.DrawString(TextBox5.Text, G_F1003_BaseFont, Brushes.Black, rc, sf)

            '' Year
            rc.X = x0 + TextBox6.Location.X * XSCALE
            C1PdfDocument1.DrawString(TextBox6.Text, G_F1003_BaseFont, Brushes.Black, rc, sf)

            '' Number of W-2 forms filed with State
            rc.X = x0 + TextBox7.Location.X * XSCALE
            C1PdfDocument1.DrawString(TextBox7.Text, G_F1003_BaseFont, Brushes.Black, rc, sf)

            '' Email
            rc.Y = y0 + TextBox10.Location.Y * YSCALE
            rc.X = x0 + TextBox10.Location.X * XSCALE
            C1PdfDocument1.DrawString(TextBox10.Text, G_F1003_BaseFont, Brushes.Black, rc, sf)

            'Company's Total State Income Tax Withheld

            rc = New RectangleF(x0, y0, 70, 25)
            ' The amounts are right-aligned inside narrow 70- and 50-point boxes, so their digits
            ' line up against the right edge.
            sf.Alignment = StringAlignment.Far
            rc.X = x0 + TextBox8.Location.X * XSCALE
            rc.Y = y0 + TextBox8.Location.Y * YSCALE
            ' The guard skips an empty box, and the displayed text is parsed back to a number and
            ' then reformatted.
            If TextBox8.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox8.Text), 2), G_F1003_BaseFont, Brushes.Black, rc, sf)

            'Company's Total State Wages
            rc = New RectangleF(x0, y0, 50, 25)
            sf.Alignment = StringAlignment.Far
            rc.X = x0 + TextBox9.Location.X * XSCALE
            rc.Y = y0 + TextBox9.Location.Y * YSCALE
            If TextBox9.Text.Length > 0 Then C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox9.Text), 2), G_F1003_BaseFont, Brushes.Black, rc, sf)

            C1PdfDocument1.Save(l_fileName)
            Call StartAndWaitProcess(l_fileName)
        Catch Excep As Exception

            MsgBox("Print Preview Error : " & Excep.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            G_F1003_BaseFont.Dispose()
            G_F1003_BaseFont10.Dispose()
            'CheckFile is existed or not.
            If IO.File.Exists(l_TempPDFfilename) Then
                My.Computer.FileSystem.DeleteFile(l_TempPDFfilename)
            End If

        End Try

    End Sub
#End Region
End Class
