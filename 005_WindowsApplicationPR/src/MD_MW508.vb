' Displays a year-specific image of a state withholding form, fills text boxes with company
' details and state wage and withholding totals, and can print those values onto a PDF over the
' same image. On load the image is chosen from g_Year and RetrieveInfomation fills the boxes.
' Printing draws the image across the whole page, then draws each box's text at its on-screen
' location scaled into page coordinates. The result is saved to a temporary PDF under the company
' folder, opened with StartAndWaitProcess, and deleted afterwards.
#Region "Imports"
Imports C1.C1Pdf
#End Region

Friend Class MD_MW508
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Dim myTextBoxArray0() As TextBox

#Region "Form Closing"
    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
#End Region

#Region "Form Load"
    Private Sub MD_MW508_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' Only 2021 to 2025 have a case here, so any other year leaves the background as it was
        ' before load. PrintReport instead falls back to the 2021 image.
        Select Case g_Year
            Case 2025
                Me.C1PictureBox1.BackgroundImage = My.Resources.MW508_25
            Case 2024
                Me.C1PictureBox1.BackgroundImage = My.Resources.MW508_24
            Case 2023
                Me.C1PictureBox1.BackgroundImage = My.Resources.MW508_23
            Case 2022
                Me.C1PictureBox1.BackgroundImage = My.Resources.MW508_22
            Case 2021
                Me.C1PictureBox1.BackgroundImage = My.Resources.MW508_21
        End Select
        Call RetrieveInfomation()
    End Sub
#End Region

#Region "Retrieve Infomation"
    Private Sub RetrieveInfomation()
        Dim strState As String
        Dim strYear As String
        Dim intError As Integer
        Dim dblTaxWithheldAmount, dblTotalWages As Decimal
        Dim htCompany As Hashtable

        strState = g_strState
        htCompany = New Hashtable
        strYear = CStr(g_Year)
        'Company Name & Address
        Call RetrieveCompanyInfomation(htCompany)
        Me.TextBox1.Text = htCompany.Item(1)
        Me.TextBox2.Text = htCompany.Item(3)
        Me.TextBox3.Text = htCompany.Item(5) & ", " & htCompany.Item(6) & " " & htCompany.Item(7)
        'EIN
        Me.TextBox5.Text = htCompany.Item(0)

        ' All three values are reset before the call, and whatever it leaves in them is displayed
        ' below. intError is shown as the employee count.
        intError = 0
        dblTotalWages = 0.0
        dblTaxWithheldAmount = 0.0
        Call RetrieveStateW2Information(intError, dblTotalWages, dblTaxWithheldAmount, CStr(g_Year), g_strState)

        'total wages
        Me.TextBox17.Text = FormatNumber(dblTotalWages, 2)
        'No. EEs.
        Me.TextBox7.Text = intError.ToString
        ' The same count fills two boxes.
        Me.TextBox8.Text = intError.ToString

        'total withheld amount
        Me.TextBox10.Text = FormatNumber(dblTaxWithheldAmount, 2)
        ' The withheld total is shown twice, in TextBox10 and TextBox19.
        Me.TextBox19.Text = FormatNumber(dblTaxWithheldAmount, 2)

        '- Credit
        Me.TextBox9.Text = FormatNumber(0, 2)
        ' Credits are always zero here, so the difference below equals the withheld amount.
        Me.TextBox11.Text = FormatNumber(0, 2)
        Me.TextBox12.Text = FormatNumber(0, 2)

        '(+/-) Line 14
        Dim decDiff As Decimal = 0
        ' The amounts are parsed back from their formatted text, which may contain grouping commas
        ' such as "1,234.50". With withheld 1,234.50 and zero credits, decDiff is 1234.50, which
        ' goes to TextBox13 and TextBox16. A negative result such as -12.30 puts 12.30 in
        ' TextBox14 and leaves TextBox13 and TextBox16 unchanged. Zero takes the else branch.
        decDiff = FormatNumber(Decimal.Parse(Me.TextBox10.Text) - (Decimal.Parse(Me.TextBox11.Text) + Decimal.Parse(Me.TextBox12.Text)), 2)
        If (decDiff < 0) Then
            Me.TextBox14.Text = FormatNumber(Math.Abs(decDiff), 2)
        Else
            Me.TextBox13.Text = FormatNumber(decDiff, 2)
            Me.TextBox16.Text = Me.TextBox13.Text
        End If

    End Sub
#End Region

#Region "Calculate"
    ''' <summary>
    ''' Quarter q starts in month 3q-2. For q=2 the range is April 1, then June 1 plus one month
    ''' minus a day, so June 30. A quarter outside 1 to 4 makes the Date constructor throw. The
    ''' amount is narrowed to Single.
    ''' </summary>
    Private Sub CalculateReport(ByVal intQuarter As Integer, ByRef dblTaxWithheldAmount As Single)

        Dim datCheckDateStart, datCheckDateEnd As Date

        datCheckDateStart = New Date(g_Year, 3 * intQuarter - 2, 1)
        datCheckDateEnd = New Date(datCheckDateStart.Year, datCheckDateStart.Month + 2, 1)
        With datCheckDateEnd
            datCheckDateEnd = .AddMonths(1).AddDays(-1)
        End With

        dblTaxWithheldAmount = Convert.ToSingle(GetStateDeductionAmountExept1099(datCheckDateStart, datCheckDateEnd, g_strState, PR_DeductionDefault._StateWT))

    End Sub
#End Region

#Region "Print Report"

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub
    Private Sub PrintReport()
        ' Font used for text
        Dim f1 As New Font(CMB_State.State10, 11)
        Me.C1PictureBox1.Focus()
        ' Clear existing document
        C1PdfDocument1.Clear()

        'Path
        Dim Path As String = g_strDatabasePath + g_strMyCompanyID
        ' The database path and company ID are joined with no separator added between them.
        Dim strExportFileWithPath As String = Path + "\Template\PDF_W1\Temp1.pdf"

        'Temp
        Dim intCurrentLine, intLineStartPosition As Integer
        Dim intDefaultYAdjustment, sglDefaultXAdjustment As Single
        intLineStartPosition = 0
        intCurrentLine = 0
        ' These factors scale form control coordinates to PDF page units, so a box at X=400 lands
        ' at 290. Despite its prefix, intDefaultYAdjustment is a Single, so 0.713 is kept and not
        ' rounded.
        sglDefaultXAdjustment = 0.725
        intDefaultYAdjustment = 0.713
        Dim oRectF As RectangleF
        Dim oStringFormat As StringFormat

        Dim myImage1 As Image

        'My report
        oRectF = C1PdfDocument1.PageRectangle
        oStringFormat = New StringFormat()
        myImage1 = Nothing
        Select Case g_Year
            Case 2025
                myImage1 = My.Resources.MW508_25
            Case 2024
                myImage1 = My.Resources.MW508_24
            Case 2023
                myImage1 = My.Resources.MW508_23
            Case 2022
                myImage1 = My.Resources.MW508_22
            ' Any year other than 2022 to 2025 prints on the 2021 image.
            Case Else
                myImage1 = My.Resources.MW508_21
        End Select

        Try
            Dim myBounds As Rectangle = Me.C1PictureBox1.Bounds
            Dim myPoint As Point = myBounds.Location
            ' Scrolling an auto-scroll panel shifts its children's Location. Resetting it to the
            ' origin makes the control positions read below match the unscrolled layout.
            If myPoint.Y < 0 Then
                Me.SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If
            ' The image is drawn first so the text drawn afterwards appears on top of it.
            C1PdfDocument1.DrawImage(myImage1, C1PdfDocument1.PageRectangle)

            oStringFormat.LineAlignment = StringAlignment.Center
            oStringFormat.Alignment = StringAlignment.Near
            'Line 1
            oRectF = New RectangleF(intLineStartPosition, intCurrentLine, 1000, 25)
            ' X is set once here and reused for TextBox2 and TextBox3, so those two print at
            ' TextBox1's column.
            oRectF.X = intLineStartPosition + Me.TextBox1.Location.X * sglDefaultXAdjustment
            oRectF.Y = intCurrentLine + Me.TextBox1.Location.Y * intDefaultYAdjustment
            C1PdfDocument1.DrawString(Me.TextBox1.Text, f1, System.Drawing.Brushes.Black, oRectF, oStringFormat)
            '
            oRectF.Y = intCurrentLine + Me.TextBox2.Location.Y * intDefaultYAdjustment
            C1PdfDocument1.DrawString(Me.TextBox2.Text, f1, System.Drawing.Brushes.Black, oRectF, oStringFormat)
            '
            oRectF.Y = intCurrentLine + Me.TextBox3.Location.Y * intDefaultYAdjustment
            C1PdfDocument1.DrawString(Me.TextBox3.Text, f1, System.Drawing.Brushes.Black, oRectF, oStringFormat)
            '
            oRectF.Y = intCurrentLine + Me.TextBox5.Location.Y * intDefaultYAdjustment
            oRectF.X = intLineStartPosition + Me.TextBox5.Location.X * sglDefaultXAdjustment
            C1PdfDocument1.DrawString(Me.TextBox5.Text, f1, System.Drawing.Brushes.Black, oRectF, oStringFormat)
            '
            oRectF.X = intLineStartPosition + Me.TextBox7.Location.X * sglDefaultXAdjustment
            oRectF.Y = intCurrentLine + Me.TextBox7.Location.Y * intDefaultYAdjustment
            C1PdfDocument1.DrawString(Me.TextBox7.Text, f1, System.Drawing.Brushes.Black, oRectF, oStringFormat)
            '
            oRectF.Y = intCurrentLine + Me.TextBox8.Location.Y * intDefaultYAdjustment
            oRectF.X = intLineStartPosition + Me.TextBox8.Location.X * sglDefaultXAdjustment
            C1PdfDocument1.DrawString(Me.TextBox8.Text, f1, System.Drawing.Brushes.Black, oRectF, oStringFormat)
            '
            'Line rate and totals
            oRectF = New RectangleF(intLineStartPosition, intCurrentLine, 80, 25)
            oStringFormat.Alignment = StringAlignment.Far
            oRectF.X = intLineStartPosition + Me.TextBox17.Location.X * sglDefaultXAdjustment
            oRectF.Y = intCurrentLine + Me.TextBox17.Location.Y * intDefaultYAdjustment
            ' Grouping commas are removed so printed amounts read like "1234.50".
            C1PdfDocument1.DrawString(Me.TextBox17.Text.Replace(",", ""), f1, System.Drawing.Brushes.Black, oRectF, oStringFormat)
            '
            oRectF.X = intLineStartPosition + Me.TextBox9.Location.X * sglDefaultXAdjustment
            oRectF.Y = intCurrentLine + Me.TextBox9.Location.Y * intDefaultYAdjustment
            C1PdfDocument1.DrawString(Me.TextBox9.Text.Replace(",", ""), f1, System.Drawing.Brushes.Black, oRectF, oStringFormat)
            '
            oRectF.Y = intCurrentLine + Me.TextBox10.Location.Y * intDefaultYAdjustment
            C1PdfDocument1.DrawString(Me.TextBox10.Text.Replace(",", ""), f1, System.Drawing.Brushes.Black, oRectF, oStringFormat)

            oRectF.Y = intCurrentLine + Me.TextBox11.Location.Y * intDefaultYAdjustment
            C1PdfDocument1.DrawString(Me.TextBox11.Text.Replace(",", ""), f1, System.Drawing.Brushes.Black, oRectF, oStringFormat)
            '
            oRectF.Y = intCurrentLine + Me.TextBox12.Location.Y * intDefaultYAdjustment
            C1PdfDocument1.DrawString(Me.TextBox12.Text.Replace(",", ""), f1, System.Drawing.Brushes.Black, oRectF, oStringFormat)
            '
            oRectF.Y = intCurrentLine + Me.TextBox13.Location.Y * intDefaultYAdjustment
            C1PdfDocument1.DrawString(Me.TextBox13.Text.Replace(",", ""), f1, System.Drawing.Brushes.Black, oRectF, oStringFormat)
            '
            oRectF.Y = intCurrentLine + Me.TextBox14.Location.Y * intDefaultYAdjustment
            C1PdfDocument1.DrawString(Me.TextBox14.Text.Replace(",", ""), f1, System.Drawing.Brushes.Black, oRectF, oStringFormat)
            '
            oRectF.Y = intCurrentLine + Me.TextBox15.Location.Y * intDefaultYAdjustment
            ' RetrieveInfomation never sets TextBox15, so whatever it holds is printed as is.
            C1PdfDocument1.DrawString(Me.TextBox15.Text.Replace(",", ""), f1, System.Drawing.Brushes.Black, oRectF, oStringFormat)
            '
            oRectF.Y = intCurrentLine + Me.TextBox16.Location.Y * intDefaultYAdjustment
            C1PdfDocument1.DrawString(Me.TextBox16.Text.Replace(",", ""), f1, System.Drawing.Brushes.Black, oRectF, oStringFormat)
            '
            oRectF.X = intLineStartPosition + TextBox19.Location.X * sglDefaultXAdjustment
            oRectF.Y = intCurrentLine + TextBox19.Location.Y * intDefaultYAdjustment
            C1PdfDocument1.DrawString(Me.TextBox19.Text.Replace(",", ""), f1, System.Drawing.Brushes.Black, oRectF, oStringFormat)

            '
            IO.Directory.CreateDirectory(strExportFileWithPath.Substring(0, strExportFileWithPath.LastIndexOfAny({"\"c, "/"c})))
            C1PdfDocument1.Save(strExportFileWithPath)
            ' The Finally block deletes the file once this call returns or anything before it
            ' throws.
            StartAndWaitProcess(strExportFileWithPath)
            '
        Catch ex As Exception
            ' Any failure while drawing, saving or opening is reported in a message box and not
            ' rethrown.
            MsgBox(g_MSGText + ex.Message, MsgBoxStyle.Exclamation)
        Finally
            ' The check avoids an error when the failure happened before Save wrote the file.
            If IO.File.Exists(strExportFileWithPath) Then
                My.Computer.FileSystem.DeleteFile(strExportFileWithPath)
            End If
        End Try
    End Sub
#End Region

End Class
