' Loads one year's state withholding figures onto a form and prints them as a PDF over a
' background image. On load, the firm's details come from RetrieveCompanyInfomation, the yearly
' counts and earnings come from RetrieveStateW2Information, and CalculateReport supplies each
' month's withheld amount. PrintReport then reads every value back from the text boxes and places
' it on the page at a scaled copy of that box's on-screen position. The month boxes must be
' gathered into myTextBoxArray0 before RetrieveInfomation runs, because its monthly loop writes
' through that array.
Imports C1.C1Pdf
Imports System.IO
Imports C1.Win
Imports System.Drawing
Friend Class MA_M_3M

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    Private Sub MA_M_3M_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' Builds the month lookup before RetrieveInfomation runs. Index 0 is month 1 and index 11
        ' is month 12, so TextBox12 shows January and TextBox23 shows December.
        myTextBoxArray0 = New TextBox() {TextBox12, TextBox13, TextBox14, TextBox15, TextBox16, TextBox17, TextBox18, TextBox19, TextBox20, TextBox21, TextBox22, TextBox23}
        RetrieveInfomation()
    End Sub

    ''' <summary>
    ''' Holds the twelve month boxes in month order. It stays Nothing until the form's Load handler
    ''' fills it.
    ''' </summary>
    Dim myTextBoxArray0() As TextBox

    ''' <summary>
    ''' Fills every displayed field from the global year and state. Nothing is printed here;
    ''' PrintReport later reads the text boxes this method sets.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim strState As String
        strState = g_strState

        Dim hstbFirmInfo As New Hashtable
        Dim dteFromDate As Date
        dteFromDate = New Date(Val(g_Year), 1, 1)
        Dim dteToDate As Date
        Dim dteTempDate As Date
        dteTempDate = New Date(dteFromDate.Year, 12, 1)
        dteToDate = dteTempDate.AddMonths(1).AddDays(-1)

        ' The hashtable is read by integer key. Keys 5, 6 and 7 are joined as "k5 k6, k7" to form
        ' the address line.
        Call RetrieveCompanyInfomation(hstbFirmInfo)

        TextBox1.Text = hstbFirmInfo(1) ' Company Name
        TextBox2.Text = hstbFirmInfo(3) ' Federal Id
        TextBox3.Text = hstbFirmInfo(5) & " " & hstbFirmInfo(6) & ", " & hstbFirmInfo(7) ' Address
        TextBox5.Text = hstbFirmInfo(0) ' State Id
        TextBox6.Text = g_Year ' State Year

        Dim lngMonthlyReportds As Integer
        Dim sngMonthlyTotalEarnings As Decimal
        Dim sngMonthlyWithholdCompensation As Decimal
        ' The three totals start at zero, so the boxes show 0 for any value the call leaves
        ' unchanged.
        lngMonthlyReportds = 0
        sngMonthlyWithholdCompensation = 0
        sngMonthlyTotalEarnings = 0
        Call RetrieveStateW2Information(lngMonthlyReportds, sngMonthlyWithholdCompensation, sngMonthlyTotalEarnings, g_Year, g_strState)

        ' The same count is shown in two places, and the same earnings figure fills both TextBox9
        ' and TextBox10.
        TextBox7.Text = lngMonthlyReportds.ToString
        TextBox8.Text = lngMonthlyReportds.ToString

        TextBox9.Text = FormatNumber(sngMonthlyTotalEarnings, 2)
        TextBox10.Text = FormatNumber(sngMonthlyTotalEarnings, 2)

        Dim dblTaxWithheldAmount As Decimal
        Dim dblTotalTaxWithheldAmount As Decimal
        Dim indxMonth As Integer
        dblTotalTaxWithheldAmount = 0
        ' Looks up each month's amount separately and keeps a running sum, so the yearly total
        ' always equals the sum of the twelve displayed values before rounding to two places.
        For indxMonth = 1 To 12
            dblTaxWithheldAmount = 0
            Call CalculateReport(indxMonth, dblTaxWithheldAmount)
            myTextBoxArray0(indxMonth - 1).Text = FormatNumber(dblTaxWithheldAmount, 2)
            dblTotalTaxWithheldAmount = dblTotalTaxWithheldAmount + dblTaxWithheldAmount
        Next
        ' TextBox11 and TextBox24 both receive the yearly total; only TextBox24 is drawn on the
        ' PDF.
        TextBox11.Text = FormatNumber(dblTotalTaxWithheldAmount, 2)

        TextBox24.Text = FormatNumber(dblTotalTaxWithheldAmount, 2)
    End Sub
    ''' <summary>
    ''' Returns one month's state withholding through the ByRef parameter. The range runs from the
    ''' first of the month to the day before the first of the next month. For example, month 2 of
    ''' 2024 gives 2/1 to 2/29, and month 12 gives 12/1 to 12/31 because AddMonths rolls into the
    ''' next year.
    ''' </summary>
    Private Sub CalculateReport(ByVal intMonth As Integer, ByRef dblTaxWithheldAmount As Decimal)
        Dim dteFromDate As New Date(g_Year, intMonth, 1)
        Dim dteToDate As Date
        Dim dteTempDate As New Date(g_Year, intMonth, 1)
        dteToDate = dteTempDate.AddMonths(1).AddDays(-1)
        dblTaxWithheldAmount = CDec(GetStateDeductionAmountExept1099(dteFromDate, dteToDate, g_strState, PR_DeductionDefault._StateWT))
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Call PrintReport()
    End Sub
    ''' <summary>
    ''' Builds the PDF from the current text box contents, saves it under a path made from the
    ''' database path and company ID, and hands it to StartAndWaitProcess. Finally then deletes the
    ''' file.
    ''' </summary>
    Private Sub PrintReport()
        Dim myFont As New Font(Win7(1216386), 11)

        Dim fn As String

        C1PictureBox1.Focus()
        C1PdfDocument1.Clear()
        fn = g_strDatabasePath & g_strMyCompanyID & Win7(1216412) & Win7(1216418)

        '================ Show the report
        Dim lPos As Integer = 0
        Dim tPos As Integer = 0
        ' These factors map form pixel positions onto page coordinates. For example, a box at
        ' X=400, Y=200 prints at 290, 142.
        Dim lOffset As Single = 0.725
        Dim tOffset As Single = 0.71
        Dim docRect As RectangleF = C1PdfDocument1.PageRectangle

        Dim sf As New StringFormat

        Dim img As Image = My.Resources.MA_M_3M
        Try
            Me.C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
            Me.C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)
            '=============================================================================
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            ' The first region is wide and left-aligned for the header text. Each field changes
            ' only the coordinate that differs from the field before it.
            docRect = New RectangleF(lPos, tPos, 1000, 25) 'New region for drawing next data
            docRect.Y = tPos + TextBox5.Location.Y * tOffset
            ' TextBox4 and TextBox6 reuse TextBox5's row and change only X.
            docRect.X = lPos + TextBox5.Location.X * lOffset
            Me.C1PdfDocument1.DrawString(TextBox5.Text, myFont, Brushes.Black, docRect, sf)

            docRect.X = lPos + TextBox4.Location.X * lOffset
            Me.C1PdfDocument1.DrawString(TextBox4.Text, myFont, Brushes.Black, docRect, sf)

            docRect.X = lPos + TextBox6.Location.X * lOffset
            Me.C1PdfDocument1.DrawString(TextBox6.Text, myFont, Brushes.Black, docRect, sf)

            ' TextBox2 and TextBox3 keep TextBox1's X and move down by their own Y.
            docRect.X = lPos + TextBox1.Location.X * lOffset
            docRect.Y = tPos + TextBox1.Location.Y * tOffset
            Me.C1PdfDocument1.DrawString(TextBox1.Text, myFont, Brushes.Black, docRect, sf)
            docRect.Y = tPos + TextBox2.Location.Y * tOffset
            Me.C1PdfDocument1.DrawString(TextBox2.Text, myFont, Brushes.Black, docRect, sf)
            docRect.Y = tPos + TextBox3.Location.Y * tOffset
            Me.C1PdfDocument1.DrawString(TextBox3.Text, myFont, Brushes.Black, docRect, sf)

            docRect.X = lPos + TextBox7.Location.X * lOffset
            docRect.Y = tPos + TextBox7.Location.Y * tOffset
            Me.C1PdfDocument1.DrawString(TextBox7.Text, myFont, Brushes.Black, docRect, sf)
            docRect.Y = tPos + TextBox8.Location.Y * tOffset
            Me.C1PdfDocument1.DrawString(TextBox8.Text, myFont, Brushes.Black, docRect, sf)

            ' Money fields switch to a narrower, right-aligned region, so their last digits line
            ' up at the region's right edge.
            docRect = New RectangleF(lPos, tPos, 80, 25)  ' New region for drawing next data
            sf.Alignment = StringAlignment.Far
            docRect.X = lPos + TextBox9.Location.X * lOffset
            docRect.Y = tPos + TextBox9.Location.Y * tOffset
            ' Double.Parse of the shown text throws on an empty or non-numeric box. The Catch
            ' below then reports the error and no PDF is opened.
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox9.Text), 2).ToString.Replace(Win7(1216444), ""), myFont, Brushes.Black, docRect, sf)
            docRect.Y = tPos + TextBox10.Location.Y * tOffset
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox10.Text), 2).ToString.Replace(Win7(1216450), ""), myFont, Brushes.Black, docRect, sf)


            ' The thirteen withholding values use a 70-wide right-aligned region and share
            ' TextBox12's X; each one takes only its own box's Y.
            docRect = New RectangleF(lPos, tPos, 70, 25)  ' New region for drawing next data
            sf.Alignment = StringAlignment.Far
            docRect.X = lPos + TextBox12.Location.X * lOffset
            docRect.Y = tPos + TextBox12.Location.Y * tOffset
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox12.Text), 2).ToString.Replace(Win7(1216456), ""), myFont, Brushes.Black, docRect, sf)
            docRect.Y = tPos + TextBox13.Location.Y * tOffset
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox13.Text), 2).ToString.Replace(Win7(1216462), ""), myFont, Brushes.Black, docRect, sf)
            docRect.Y = tPos + TextBox14.Location.Y * tOffset
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox14.Text), 2).ToString.Replace(Win7(1216468), ""), myFont, Brushes.Black, docRect, sf)
            docRect.Y = tPos + TextBox15.Location.Y * tOffset
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox15.Text), 2).ToString.Replace(Win7(1216474), ""), myFont, Brushes.Black, docRect, sf)
            docRect.Y = tPos + TextBox16.Location.Y * tOffset
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox16.Text), 2).ToString.Replace(Win7(1216480), ""), myFont, Brushes.Black, docRect, sf)
            docRect.Y = tPos + TextBox17.Location.Y * tOffset
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox17.Text), 2).ToString.Replace(Win7(1216486), ""), myFont, Brushes.Black, docRect, sf)
            docRect.Y = tPos + TextBox18.Location.Y * tOffset
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox18.Text), 2).ToString.Replace(Win7(1216492), ""), myFont, Brushes.Black, docRect, sf)
            docRect.Y = tPos + TextBox19.Location.Y * tOffset
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox19.Text), 2).ToString.Replace(Win7(1216498), ""), myFont, Brushes.Black, docRect, sf)
            docRect.Y = tPos + TextBox20.Location.Y * tOffset
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox20.Text), 2).ToString.Replace(Win7(1216504), ""), myFont, Brushes.Black, docRect, sf)
            docRect.Y = tPos + TextBox21.Location.Y * tOffset
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox21.Text), 2).ToString.Replace(Win7(1216510), ""), myFont, Brushes.Black, docRect, sf)
            docRect.Y = tPos + TextBox22.Location.Y * tOffset
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox22.Text), 2).ToString.Replace(Win7(1216516), ""), myFont, Brushes.Black, docRect, sf)
            docRect.Y = tPos + TextBox23.Location.Y * tOffset
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox23.Text), 2).ToString.Replace(Win7(1216522), ""), myFont, Brushes.Black, docRect, sf)

            ' The yearly total sits in the same column as the months.
            docRect.Y = tPos + TextBox24.Location.Y * tOffset
            Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox24.Text), 2).ToString.Replace(Win7(1216528), ""), myFont, Brushes.Black, docRect, sf)

            ' Save must finish before StartAndWaitProcess, which is given the same path.
            C1PdfDocument1.Save(fn)
            Call StartAndWaitProcess(fn)
        Catch ex As Exception
            MsgBox(Win7(1216534) & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs on success and on failure, so the PDF is removed after StartAndWaitProcess
            ' returns or after any error. The check avoids deleting a file that was never saved.
            If File.Exists(fn) Then
                My.Computer.FileSystem.DeleteFile(fn)
            End If
        End Try
    End Sub

End Class
