' Fills a state withholding form for a chosen month or quarter and prints it as a PDF. On load,
' the combo box gets its entries from listMonthAUX and the company text boxes are filled. The
' combo box is then set to the current g_Quarter, which raises SelectedIndexChanged and runs
' CalculateReport. CalculateReport works out the period, the date in TextBox9 and the withheld
' total. PrintReport draws the matching form image, then writes each text box's text at its
' on-screen position, scaled onto the page. It saves a temporary PDF, opens it and deletes it.
Imports System.IO
Imports System.Math
Imports C1.Win.C1FlexGrid

Friend Class VA_5

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    Private Sub VA_5M_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strMonth As Object

        Me.VisualStyle = g_ProgramVisualStyle
        ' CalculateReport treats indices 0 to 11 as months and 12 to 15 as quarters, so
        ' listMonthAUX must list its entries in that order.
        For Each strMonth In listMonthAUX
            ComboBox1.Items.Add(strMonth)
        Next
        RetrieveInfomation()
        ' Setting SelectedIndex raises SelectedIndexChanged, which runs CalculateReport. If
        ' g_Quarter is outside 1 to 4, no index is chosen and the amount boxes stay empty until
        ' the user picks one.
        Select Case g_Quarter
            Case 1
                ComboBox1.SelectedIndex = 12
            Case 2
                ComboBox1.SelectedIndex = 13
            Case 3
                ComboBox1.SelectedIndex = 14
            Case 4
                ComboBox1.SelectedIndex = 15
        End Select
    End Sub

    Private Sub RetrieveInfomation()
        Dim strState As String = g_strState
        Dim htCompany As New Hashtable
        Dim decTotal As Decimal = 0

        ' The company values are read by integer keys 0, 1, 3, 5, 6 and 7. A key missing from the
        ' hashtable gives Nothing, which leaves that box empty.
        RetrieveCompanyInfomation(htCompany)
        TextBox1.Text = htCompany.Item(1)
        TextBox2.Text = htCompany.Item(3)
        TextBox3.Text = htCompany.Item(5)
        TextBox4.Text = htCompany.Item(0)
        TextBox6.Text = htCompany.Item(6)
        TextBox7.Text = htCompany.Item(7)
        TextBox5.Text = GetStateID(strState, PR_StateIDType._SWTID)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        CalculateReport()
    End Sub

    Private Sub CalculateReport()
        Dim StartDate, EndDate, StartDateAUX As Date
        Dim decTotal As Decimal
        Dim iCountMonth As Integer = 0
        Dim dtBegin As Date

        ' Monthly case: for index 1, StartDate is February 1 of g_Year, EndDate is March 1 minus
        ' one day, and StartDateAUX is February 25 plus one month, which is March 25.
        If ComboBox1.SelectedIndex < 12 Then
            StartDate = New Date(g_Year, ComboBox1.SelectedIndex + 1, 1)
            dtBegin = New Date(g_Year, ComboBox1.SelectedIndex + 1, 1)
            ' Adding a month and subtracting a day gives the last day of the month, whatever its
            ' length or leap year.
            EndDate = dtBegin.AddMonths(1).AddDays(-1)
            StartDateAUX = New Date(g_Year, ComboBox1.SelectedIndex + 1, 25)
            StartDateAUX = StartDateAUX.AddMonths(1)
            TextBox8.Text = ComboBox1.Text
        Else
            ' Quarterly case: index 13 gives iCountMonth 2, so StartDate is April 1 and dtBegin is
            ' June 1. EndDate is then June 30, and StartDateAUX is June 1 plus two months minus a
            ' day, which is July 31.
            iCountMonth = ComboBox1.SelectedIndex - 11
            StartDate = New Date(g_Year, 3 * iCountMonth - 2, 1)
            dtBegin = New Date(StartDate.Year, StartDate.Month + 2, 1)
            EndDate = dtBegin.AddMonths(1).AddDays(-1)
            Select Case iCountMonth
                Case 1
                    TextBox8.Text = "Jan-Feb-Mar"
                Case 2
                    TextBox8.Text = "Apr-May-Jun"
                Case 3
                    TextBox8.Text = "Jul-Aug-Sep"
                Case 4
                    TextBox8.Text = "Oct-Nov-Dec"
            End Select
            StartDateAUX = New Date(g_Year, EndDate.Month, 1)
            StartDateAUX = StartDateAUX.AddMonths(2).AddDays(-1)
        End If
        TextBox9.Text = Format$(StartDateAUX, "MM/dd/yyyy")
        decTotal = 0
        ' Only the state withholding amount is computed. The other amount lines are fixed at zero,
        ' and the last line copies the already formatted total.
        decTotal = GetStateDeductionAmountExept1099(StartDate, EndDate, g_strState, PR_DeductionDefault._StateWT)
        TextBox12.Text = FormatNumber(decTotal, 2)
        TextBox13.Text = "0.00"
        TextBox14.Text = "0.00"
        TextBox15.Text = "0.00"
        TextBox16.Text = "0.00"
        TextBox17.Text = TextBox12.Text

        Exit Sub
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub

    Private Sub PrintReport()
        Dim fnt As New Font("Times New Roman", 11)
        Dim scale_x, scale_y As Single
        Dim filename As String
        ' The temporary PDF goes in the current company's folder under g_strDatabasePath.
        Dim strPath As String = g_strDatabasePath & g_strMyCompanyID & "\"
        Dim imLoadImage As Image = Nothing

        C1PictureBox1.Focus()
        C1PdfDocument1.Clear()

        filename = strPath & "Temp.pdf"
        Try
            Dim x, y As Integer
            x = 0
            y = 0
            ' These factors convert form coordinates to page coordinates, so moving a text box in
            ' the designer moves its printed text too.
            scale_x = 0.725
            scale_y = 0.71
            Dim rc As New RectangleF(0, 0, C1PdfDocument1.PageRectangle.Width, C1PdfDocument1.PageRectangle.Height)
            Dim sfFormat As New StringFormat
            ' The template image uses the same split of indices below 12 and from 12 on as
            ' CalculateReport, so the layout matches the period type.
            If ComboBox1.SelectedIndex < 12 Then
                imLoadImage = My.Resources.VA_5M
            Else
                imLoadImage = My.Resources.VA_5Q
            End If
            C1PdfDocument1.DrawImage(imLoadImage, C1PdfDocument1.PageRectangle)

            sfFormat.LineAlignment = StringAlignment.Center
            sfFormat.Alignment = StringAlignment.Near

            ' Text is drawn left-aligned and vertically centred in a 1000-wide, 25-high box whose
            ' top-left is the control's scaled position.
            rc = New RectangleF(x, y, 1000, 25)
            rc.Y = y + TextBox8.Location.Y * scale_y
            rc.X = x + TextBox8.Location.X * scale_x
            C1PdfDocument1.DrawString(TextBox8.Text, fnt, Brushes.Black, rc, sfFormat)

            ' TextBox9 keeps TextBox8's Y, so both print on one row.
            rc.X = x + TextBox9.Location.X * scale_x
            C1PdfDocument1.DrawString(TextBox9.Text, fnt, Brushes.Black, rc, sfFormat)

            rc.Y = y + TextBox4.Location.Y * scale_y
            rc.X = x + TextBox4.Location.X * scale_x
            C1PdfDocument1.DrawString(TextBox4.Text, fnt, Brushes.Black, rc, sfFormat)

            rc.Y = y + TextBox5.Location.Y * scale_y
            rc.X = x + TextBox5.Location.X * scale_x
            C1PdfDocument1.DrawString(TextBox5.Text, fnt, Brushes.Black, rc, sfFormat)

            rc.Y = y + TextBox6.Location.Y * scale_y
            rc.X = x + TextBox6.Location.X * scale_x
            C1PdfDocument1.DrawString(TextBox6.Text, fnt, Brushes.Black, rc, sfFormat)

            ' TextBox1, TextBox2 and TextBox3 share one X and differ only in Y.
            rc.X = x + TextBox1.Location.X * scale_x
            rc.Y = y + TextBox1.Location.Y * scale_y
            C1PdfDocument1.DrawString(TextBox1.Text, fnt, Brushes.Black, rc, sfFormat)
            rc.Y = y + TextBox2.Location.Y * scale_y
            C1PdfDocument1.DrawString(TextBox2.Text, fnt, Brushes.Black, rc, sfFormat)
            rc.Y = y + TextBox3.Location.Y * scale_y
            C1PdfDocument1.DrawString(TextBox3.Text, fnt, Brushes.Black, rc, sfFormat)

            rc.X = x + TextBox7.Location.X * scale_x
            rc.Y = y + TextBox7.Location.Y * scale_y
            C1PdfDocument1.DrawString(TextBox7.Text, fnt, Brushes.Black, rc, sfFormat)

            rc.X = x + TextBox10.Location.X * scale_x
            rc.Y = y + TextBox10.Location.Y * scale_y
            C1PdfDocument1.DrawString(TextBox10.Text, fnt, Brushes.Black, rc, sfFormat)

            rc.X = x + TextBox11.Location.X * scale_x
            C1PdfDocument1.DrawString(TextBox11.Text, fnt, Brushes.Black, rc, sfFormat)

            ' The amounts are right-aligned in 150-wide boxes, so their right edges line up 150
            ' units past each control's scaled X.
            rc = New RectangleF(x, y, 150, 25)
            sfFormat.Alignment = StringAlignment.Far

            rc.X = x + TextBox12.Location.X * scale_x
            rc.Y = y + TextBox12.Location.Y * scale_y
            ' FormatNumber re-parses the text for the first three amounts. The last three are
            ' drawn exactly as they are shown.
            C1PdfDocument1.DrawString(FormatNumber(TextBox12.Text, 2), fnt, Brushes.Black, rc, sfFormat)

            rc.Y = y + TextBox13.Location.Y * scale_y
            C1PdfDocument1.DrawString(FormatNumber(TextBox13.Text, 2), fnt, Brushes.Black, rc, sfFormat)

            rc.Y = y + TextBox14.Location.Y * scale_y
            C1PdfDocument1.DrawString(FormatNumber(TextBox14.Text, 2), fnt, Brushes.Black, rc, sfFormat)

            rc.Y = y + TextBox15.Location.Y * scale_y
            C1PdfDocument1.DrawString(TextBox15.Text, fnt, Brushes.Black, rc, sfFormat)
            rc.Y = y + TextBox16.Location.Y * scale_y
            C1PdfDocument1.DrawString(TextBox16.Text, fnt, Brushes.Black, rc, sfFormat)
            rc.Y = y + TextBox17.Location.Y * scale_y
            C1PdfDocument1.DrawString(TextBox17.Text, fnt, Brushes.Black, rc, sfFormat)

            ' The file is deleted in Finally after StartAndWaitProcess returns.
            C1PdfDocument1.Save(filename)
            StartAndWaitProcess(filename)
        Catch E As Exception
            ' Any failure while drawing, saving or opening is shown in a message box with MSG_055
            ' as a prefix.
            MsgBox(MSG_055 & E.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' These clean-ups run on both success and failure. They remove the temp file and
            ' dispose the template image and the font created for this print.
            If File.Exists(filename) Then My.Computer.FileSystem.DeleteFile(filename)
            If imLoadImage IsNot Nothing Then imLoadImage.Dispose()
            fnt.Dispose()
        End Try
    End Sub
End Class
