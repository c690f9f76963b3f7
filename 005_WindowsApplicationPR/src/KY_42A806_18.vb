' Fills a state withholding form from shared globals and stored company and W-2 totals, then
' prints the values onto a scanned image of the form as a PDF. On load, the text boxes get the
' company entry, state ID, year and formatted wage and tax totals. Printing draws the form image
' over the whole page and places each field's text at its on-screen position, scaled by fixed
' factors. It saves the result to a temporary PDF, passes the file to StartAndWaitProcess, and
' deletes the file afterwards. TextBox3, TextBox4 and CheckBox1 are not set by the load code, so
' their printed values come from what the user enters.
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid
Imports C1.C1Report
Imports System.IO
Imports C1.Win.C1Command

Friend Class KY_42A806_18
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub KY_42A806_18_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The visual style is applied before any fields are filled.
        Me.VisualStyle = g_ProgramVisualStyle

        Call RetrieveInfomation()
    End Sub

    Private Sub RetrieveInfomation()
        Dim dblTax As Decimal
        Dim intTotalEmployee As Integer
        Dim dblTotalWages As Decimal

        Dim strState As String
        Dim strYear As String
        Dim hashtableCompany As Hashtable

        strState = g_strState
        hashtableCompany = New Hashtable
        strYear = g_Year

        '     B.  Retrieve Company Information
        Call RetrieveCompanyInfomation(hashtableCompany)
        ' Item 1 of the company hashtable fills the first text box.
        TextBox1.Text = hashtableCompany.Item(1)
        TextBox5.Text = GetStateID(strState, PR_StateIDType._SWTID)
        TextBox6.Text = strYear

        ' The accumulators are reset to zero before the call so the totals shown start from zero.
        intTotalEmployee = 0
        dblTotalWages = 0
        dblTax = 0

        Call RetrieveStateW2Information(intTotalEmployee, dblTotalWages, dblTax, g_Year, g_strState)

        ' FormatNumber with two decimals turns 12345.6 into "12,345.60".
        TextBox8.Text = FormatNumber(dblTotalWages, 2)
        TextBox9.Text = FormatNumber(dblTax, 2)
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Call PrintReport()
    End Sub

    Private Sub PrintReport()
        Dim strPath As String
        Dim Font9 As Font
        Dim Font11 As Font
        Dim strPDFName As String

        Font11 = New Font("Arial", 11)
        Font9 = New Font("Arial", 9)

        C1PictureBox1.Focus()
        ' Clearing first means a repeated print starts from an empty document instead of adding to
        ' the last one.
        C1PdfDocument1.Clear()

        ' The temporary PDF goes in the current company's folder under the database path, so each
        ' company uses its own Temp.PDF.
        strPath = g_strDatabasePath & Utility.g_strMyCompanyID & "\"
        strPDFName = strPath & "Temp.PDF"

        Dim defaultX As Integer
        defaultX = 0

        Dim defaultY As Integer
        defaultY = 0

        Dim xfactor As Single
        Dim yfactor As Single

        ' These factors map form pixel positions onto PDF page coordinates. For example, a text
        ' box at (400, 200) is drawn at (290, 140).
        xfactor = 0.725
        yfactor = 0.7

        Dim rect = C1PdfDocument1.PageRectangle

        Dim sf As StringFormat = New StringFormat()

        Dim image As Image = My.Resources.KY_42A806_18

        Try
            ' Draw image scaled to fit the page
            C1PdfDocument1.DrawImage(image, C1PdfDocument1.PageRectangle)

            sf.LineAlignment = StringAlignment.Center

            sf.Alignment = StringAlignment.Near
            ' A wide 1000 by 25 box, left-aligned and centred vertically, lets names and IDs run
            ' freely to the right.
            rect = New RectangleF(defaultX, defaultY, 1000, 25)

            rect.X = defaultX + (TextBox1.Location.X * xfactor)
            rect.Y = defaultY + (TextBox1.Location.Y * yfactor)
            C1PdfDocument1.DrawString(TextBox1.Text, Font11, Brushes.Black, rect, sf)

            rect.X = defaultX + (TextBox3.Location.X * xfactor)
            rect.Y = defaultY + (TextBox3.Location.Y * yfactor)
            C1PdfDocument1.DrawString(TextBox3.Text, Font11, Brushes.Black, rect, sf)

            rect.X = defaultX + (TextBox4.Location.X * xfactor)
            rect.Y = defaultY + (TextBox4.Location.Y * yfactor)
            C1PdfDocument1.DrawString(TextBox4.Text, Font11, Brushes.Black, rect, sf)

            If CheckBox1.Checked = True Then
                rect.Y = defaultY + (CheckBox1.Location.Y * yfactor)
                rect.X = defaultX + (CheckBox1.Location.X * xfactor)
                ' The box is marked with an "X" only when it is checked; otherwise nothing is
                ' drawn there.
                C1PdfDocument1.DrawString("X", Font11, Brushes.Black, rect, sf)

            End If


            rect.X = defaultX + (TextBox5.Location.X * xfactor)
            rect.Y = defaultY + (TextBox5.Location.Y * yfactor)
            C1PdfDocument1.DrawString(TextBox5.Text, Font11, Brushes.Black, rect, sf)

            rect.X = defaultX + (TextBox6.Location.X * xfactor)
            rect.Y = defaultY + (TextBox6.Location.Y * yfactor)
            C1PdfDocument1.DrawString(TextBox6.Text, Font11, Brushes.Black, rect, sf)

            ' Amounts use a narrower 90-wide, right-aligned box so their digits end at the same
            ' right edge.
            rect = New RectangleF(defaultX, defaultY, 90, 25)
            sf.Alignment = StringAlignment.Far

            rect.X = defaultX + (TextBox8.Location.X * xfactor)
            rect.Y = defaultY + (TextBox8.Location.Y * yfactor)
            C1PdfDocument1.DrawString(UpdateStringField(TextBox8.Text, AME_PrintFormatString._FormatOne), Font11, Brushes.Black, rect, sf)

            ' Only Y is changed here, so the tax amount reuses TextBox8's X and lines up in the
            ' wages column.
            rect.Y = defaultY + (TextBox9.Location.Y * yfactor)
            C1PdfDocument1.DrawString(UpdateStringField(TextBox9.Text, AME_PrintFormatString._FormatOne), Font11, Brushes.Black, rect, sf)


            'save & view the document
            C1PdfDocument1.Save(strPDFName)
            ' The file is deleted in Finally, which runs only after this call returns.
            StartAndWaitProcess(strPDFName)

        Catch ex As Exception
            MsgBox("Print: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Finally deletes the temporary file even if drawing or saving failed, but only when
            ' the file exists.
            If File.Exists(strPDFName) = True Then
                My.Computer.FileSystem.DeleteFile(strPDFName)
            End If
        End Try

    End Sub

End Class
