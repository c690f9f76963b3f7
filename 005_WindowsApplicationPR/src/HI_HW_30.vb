' Fills a form on load from shared global settings (year, state) and from company and state
' totals, then on print places the form's values over a background image in a PDF. The PDF is
' saved, opened, then deleted. Each value's place on the page comes from its text box's location
' on the form, scaled by fixed factors, so moving a control also moves its printed text. Printing
' reads the text boxes that loading fills and parses two of them back into numbers.
Partial Class HI_HW_30
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub HI_HW_30_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.VisualStyle = g_ProgramVisualStyle
        RetrieveInfomation()
    End Sub
    Private Sub RetrieveInfomation()
        Dim strState As String = g_strState
        Dim strYear As String = g_Year

        Dim ht As Hashtable = New Hashtable

        TextBox1.Text = strYear

        ' Company details come back in a Hashtable under integer keys 0 and 1; key 0 goes to
        ' TextBox4 and key 1 to TextBox2.
        Call RetrieveCompanyInfomation(ht)
        TextBox4.Text = ht.Item(0)
        TextBox2.Text = ht.Item(1)

        TextBox3.Text = GetStateID(strState, PR_StateIDType._SWTID)

        ' The three totals start at zero and are shown as whatever RetrieveStateW2Information
        ' leaves in them.
        Dim OverallNumberOfEmployees As Integer = 0
        Dim OverallTotalWages As Decimal = 0
        Dim OverallTotalState_Withholding As Decimal = 0
        Call RetrieveStateW2Information(OverallNumberOfEmployees, OverallTotalWages, OverallTotalState_Withholding, g_Year, g_strState)

        TextBox5.Text = OverallNumberOfEmployees.ToString
        TextBox6.Text = FormatNumber(OverallTotalWages, 2)
        TextBox7.Text = FormatNumber(OverallTotalState_Withholding, 2)
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Call PrintReport()
    End Sub

    Private Sub PrintReport()
        Dim ft As Font = New Font("Times New Roman", 11)
        Dim ft1 As Font = New Font("Arial", 9)

        C1PictureBox1.Focus()
        C1PdfDocument1.Clear()

        Dim strDirectory As String = g_strDatabasePath & g_strMyCompanyID & "\"
        Dim strFileName As String = strDirectory & "HI_hw30.pdf"
        Dim X As Integer = 0
        Dim Y As Integer = 0
        ' sa and sb scale form coordinates to page coordinates, horizontally and vertically; a box
        ' at X = 400 on the form prints at 400 * 0.725 = 290.
        Dim sa As Single = 0.725
        Dim sb As Single = 0.71

        Dim rec As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As StringFormat = New StringFormat()


        Try
            ' The background image is drawn first so that the text drawn later lies on top of it.
            Dim SourceImage As Image = My.Resources.HI_hw30_22
            C1PdfDocument1.DrawImage(SourceImage, C1PdfDocument1.PageRectangle)

            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near

            rec = New RectangleF(X, Y, 1000, 25)
            ' TextBox1 alone is raised an extra 5 units.
            rec.Y = Y + (TextBox1.Location.Y * sb) - 5
            rec.X = X + TextBox1.Location.X * sa
            C1PdfDocument1.DrawString(TextBox1.Text, ft, Brushes.Black, rec, sf)

            rec.X = X + TextBox2.Location.X * sa
            rec.Y = Y + TextBox2.Location.Y * sb
            C1PdfDocument1.DrawString(TextBox2.Text, ft, Brushes.Black, rec, sf)

            rec.X = X + TextBox3.Location.X * sa
            rec.Y = Y + TextBox3.Location.Y * sb
            C1PdfDocument1.DrawString(TextBox3.Text.ToUpper.Replace("-", ""), ft, Brushes.Black, rec, sf)

            ' rec.Y is not reset here, so TextBox4 prints on TextBox3's row; TextBox20 below
            ' likewise shares TextBox19's row.
            rec.X = X + TextBox4.Location.X * sa
            C1PdfDocument1.DrawString(TextBox4.Text, ft, Brushes.Black, rec, sf)


            rec.X = X + TextBox5.Location.X * sa
            rec.Y = Y + TextBox5.Location.Y * sb
            C1PdfDocument1.DrawString(TextBox5.Text, ft, Brushes.Black, rec, sf)

            rec.X = X + TextBox18.Location.X * sa
            rec.Y = Y + (TextBox18.Location.Y * sb)
            C1PdfDocument1.DrawString(TextBox18.Text, ft, Brushes.Black, rec, sf)

            rec.X = X + TextBox19.Location.X * sa
            rec.Y = Y + (TextBox19.Location.Y * sb)
            C1PdfDocument1.DrawString(TextBox19.Text, ft, Brushes.Black, rec, sf)

            rec.X = X + TextBox20.Location.X * sa
            C1PdfDocument1.DrawString(TextBox20.Text, ft, Brushes.Black, rec, sf)

            ' Amounts go in a narrow 80-wide box with far alignment so they print right-aligned;
            ' TextBox7 reuses TextBox6's X.
            rec = New RectangleF(X, Y, 80, 25)
            sf.Alignment = StringAlignment.Far
            rec.X = X + TextBox6.Location.X * sa
            rec.Y = Y + TextBox6.Location.Y * sb
            ' The displayed text is parsed back and reformatted without commas, so "1,234.50"
            ' prints as "1234.50"; text that fails to parse ends in the Catch message.
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox6.Text), 2).ToString.Replace(",", ""), ft, Brushes.Black, rec, sf)

            rec.Y = Y + TextBox7.Location.Y * sb
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox7.Text), 2).ToString.Replace(",", ""), ft, Brushes.Black, rec, sf)

            C1PdfDocument1.Save(strFileName)
            ' The file is opened here, before the Finally block deletes it.
            StartAndWaitProcess(strFileName)

        Catch ex As Exception
            MsgBox("出现错误:" & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs whether the PDF was produced or an error occurred, so no PDF is left in the
            ' company folder.
            If System.IO.File.Exists(strFileName) Then
                My.Computer.FileSystem.DeleteFile(strFileName)
            End If
        End Try

    End Sub


End Class
