' Fills a quarterly state withholding form from the global year, quarter and state, then prints it
' as a PDF. On load, RetrieveInfomation works out the quarter's date range, reads company details,
' the state ID and the quarter's wage and withholding totals into the text boxes, and ticks the
' box for the quarter. The user may edit the boxes before printing. PrintReport draws a background
' image over the page, then writes each ticked box and text value at its control's form position,
' scaled to page units. The PDF is saved, passed to StartAndWaitProcess and deleted in the Finally
' block whatever the outcome.
Imports C1.C1Report
Imports C1.Win.C1FlexGrid
Imports VB = Microsoft.VisualBasic
Imports C1.Win.C1FlexGrid.Util 'A20100805
Imports System.IO
Imports WELSANOR

Partial Class HI_HW_14_19
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

#Region "Form Load"
    ''' <summary>
    ''' The visual style is set before the fields are filled, so the form is fully populated before
    ''' the user sees it.
    ''' </summary>
    Private Sub HI_HW_14_19_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle '20101217
        RetrieveInfomation()
    End Sub
#End Region

#Region "Initialize form information"
    Private Sub RetrieveInfomation()
        Dim strState As String = g_strState
        Dim iYear As String = g_Year
        Dim strQuarter As String = g_Quarter
        Dim dr As DataRow
        Dim dtQuarterBeginDate, dtQuarterEndDate As Date
        Dim dtClassificationEndDate As Date
        Dim htCompanyInfomation As Hashtable

        ' Quarter q starts in month 3q-2, and Val turns the global strings into numbers. For
        ' example, quarter 3 of 2019 gives 1 July 2019. A blank or zero quarter gives month -2,
        ' and the DateTime constructor throws.
        dtQuarterBeginDate = New DateTime(Val(iYear), 3 * Val(strQuarter) - 2, 1)
        ' These two lines find the quarter's last day without a month-length table. They step to
        ' the first of its third month, go one month on, then one day back: 1 Jul → 1 Sep → 1 Oct
        ' → 30 Sep.
        dtClassificationEndDate = New DateTime(dtQuarterBeginDate.Year, dtQuarterBeginDate.Month + 2, 1)
        dtQuarterEndDate = dtClassificationEndDate.AddMonths(1).AddDays(-1)

        htCompanyInfomation = New Hashtable
        ' The hashtable is filled by the call and read below with integer keys 0 and 1.
        RetrieveCompanyInfomation(htCompanyInfomation) '20110929

        '1 Fill in Employer Information
        '1.2 Employer name 
        TextBox3.Text = Mid(htCompanyInfomation.Item(0), 6, 4)
        '1.3 Employer account number
        TextBox4.Text = htCompanyInfomation(1) '20110929 

        ' The year is shown exactly as held in the global, without conversion.
        TextBox1.Text = iYear 'Calendar Year Paid

        '2.Employer’s State account number assigned by the state
        TextBox2.Text = GetStateID(strState, PR_StateIDType._SWTID).ToUpper.Replace(" ", "").Replace("-", "")

        '3 Quarters for which Schedule B Quarterly Page 2 of 3 applies to this report.
        Select Case g_Quarter
            ' Only the box matching the global quarter is ticked, and the others keep their
            ' designer state. A value outside 1 to 4 ticks none.
            Case 1
                CheckBox1.Checked = True
            Case 2
                CheckBox2.Checked = True
            Case 3
                CheckBox3.Checked = True
            Case 4
                CheckBox4.Checked = True
        End Select

        ' Both amounts cover the quarter's begin and end dates computed above for the global
        ' state.
        Dim dbValue As Decimal = 0D
        '4. Total subject wages paid (including those less than $1,000 of remuneration) during the calendar year for work performed in the State of
        dbValue = GetStateTotalSubjectWagesSWTPaid(dtQuarterBeginDate, dtQuarterEndDate, g_strState)
        ' FormatNumber gives grouped text such as 1,234.50, which PrintReport later parses back
        ' into a number.
        TextBox8.Text = FormatNumber(dbValue, 2)
        '5 Amounts deducted for Withholding Tax
        dbValue = GetStateDeductionAmountExept1099(dtQuarterBeginDate, dtQuarterEndDate, g_strState, PR_DeductionDefault._StateWT)
        ' The withholding amount is copied into items 6, 11 and 12, and items 7 to 10 are zero. So
        ' the printed totals equal the withheld amount unless the user edits them.
        TextBox9.Text = FormatNumber(dbValue, 2)
        '6
        TextBox13.Text = TextBox9.Text
        '7
        TextBox14.Text = "0.00"
        '8
        TextBox15.Text = "0.00"
        '9
        TextBox16.Text = "0.00"
        '10
        TextBox17.Text = "0.00"
        '11
        TextBox18.Text = TextBox9.Text
        '12
        TextBox19.Text = TextBox9.Text
    End Sub
#End Region

#Region "Print Report"
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub
    Private Sub PrintReport()
        Dim Font12 As New Font("Arial", 11)
        Dim SmallFont As New Font("Arial", 8)
        Dim boldFont As New Font("Arial", 9, FontStyle.Bold)

        Me.C1PictureBox1.Focus()
        ' Clearing removes anything drawn by an earlier print, so each run starts from an empty
        ' page.
        Me.C1PdfDocument1.Clear()

        ' The file name is joined to the database path and company ID with no separator added, so
        ' any separator must already end g_strDatabasePath.
        Dim strReportName As String = g_strDatabasePath + g_strMyCompanyID
        Dim strReportFullName As String = strReportName + "HI_HW_14_19.pdf"

        Dim iX As Integer = 0
        Dim iY As Integer = 0
        ' These ratios scale form pixel positions to page units. For example, a control at X=400,
        ' Y=300 is drawn at 290, 213.
        Dim dXRatio As Single = 0.725
        Dim dYRatio As Single = 0.71
        Dim r1 = Me.C1PdfDocument1.PageRectangle
        Dim oSF As New StringFormat()
        Try
            Dim b As Bitmap = My.Resources.HI_hw14_22 'Global resource file

            ' The background is drawn first so that every string drawn later sits on top of it.
            Me.C1PdfDocument1.DrawImage(b, Me.C1PdfDocument1.PageRectangle) 'Draw background firstly

            oSF.LineAlignment = StringAlignment.Center
            oSF.Alignment = StringAlignment.Near
            ' Text fields use a wide 1000x25 box, left aligned and vertically centred, so text
            ' starts at the control's scaled left edge.
            r1 = New RectangleF(iX, iY, 1000, 25)

            Dim strCheck As String = "X"

            ' Each ticked box gets an "X" at its scaled location, and unticked boxes draw nothing.
            If CheckBox5.Checked = True Then
                r1.Y = iY + CheckBox5.Location.Y * dYRatio
                r1.X = iX + CheckBox5.Location.X * dXRatio
                Me.C1PdfDocument1.DrawString(strCheck, Font12, Brushes.Black, r1, oSF)
            End If
            If CheckBox1.Checked = True Then
                r1.Y = iY + CheckBox1.Location.Y * dYRatio
                r1.X = iX + CheckBox1.Location.X * dXRatio
                Me.C1PdfDocument1.DrawString(strCheck, Font12, Brushes.Black, r1, oSF)
            End If

            If CheckBox2.Checked = True Then
                r1.Y = iY + CheckBox2.Location.Y * dYRatio
                r1.X = iX + CheckBox2.Location.X * dXRatio
                Me.C1PdfDocument1.DrawString(strCheck, Font12, Brushes.Black, r1, oSF)
            End If
            If CheckBox3.Checked = True Then
                r1.Y = iY + CheckBox3.Location.Y * dYRatio
                r1.X = iX + CheckBox3.Location.X * dXRatio
                Me.C1PdfDocument1.DrawString(strCheck, Font12, Brushes.Black, r1, oSF)
            End If
            If CheckBox4.Checked = True Then
                r1.Y = iY + CheckBox4.Location.Y * dYRatio
                r1.X = iX + CheckBox4.Location.X * dXRatio
                Me.C1PdfDocument1.DrawString(strCheck, Font12, Brushes.Black, r1, oSF)
            End If

            '1
            r1.Y = iY + TextBox1.Location.Y * dYRatio
            r1.X = iX + TextBox1.Location.X * dXRatio
            Me.C1PdfDocument1.DrawString(TextBox1.Text, Font12, Brushes.Black, r1, oSF)
            '2
            r1.X = iX + TextBox2.Location.X * dXRatio
            r1.Y = iY + TextBox2.Location.Y * dYRatio
            Me.C1PdfDocument1.DrawString(TextBox2.Text, Font12, Brushes.Black, r1, oSF)

            'Employer Information  
            'name
            r1.X = iX + TextBox3.Location.X * dXRatio
            r1.Y = iY + TextBox3.Location.Y * dYRatio
            Me.C1PdfDocument1.DrawString(TextBox3.Text, Font12, Brushes.Black, r1, oSF)

            'number
            r1.Y = iY + TextBox4.Location.Y * dYRatio
            r1.X = iX + TextBox4.Location.X * dXRatio
            Me.C1PdfDocument1.DrawString(TextBox4.Text, Font12, Brushes.Black, r1, oSF)

            'Date persons advised
            r1.Y = iY + c1DateEdit1.Location.Y * dYRatio
            r1.X = iX + c1DateEdit1.Location.X * dXRatio
            ' The date is written only when it parses, so an empty or partial entry leaves the
            ' field blank.
            If IsDate(c1DateEdit1.Text) = True Then
                Me.C1PdfDocument1.DrawString(c1DateEdit1.Text, Font12, Brushes.Black, r1, oSF)
            End If


            r1.Y = iY + TextBox20.Location.Y * dYRatio
            r1.X = iX + TextBox20.Location.X * dXRatio
            Me.C1PdfDocument1.DrawString(TextBox20.Text, Font12, Brushes.Black, r1, oSF)

            r1.Y = iY + TextBox21.Location.Y * dYRatio
            r1.X = iX + TextBox21.Location.X * dXRatio
            Me.C1PdfDocument1.DrawString(TextBox21.Text, Font12, Brushes.Black, r1, oSF)

            ' Only X is moved here, so TextBox22 is printed on TextBox21's row.
            r1.X = iX + TextBox22.Location.X * dXRatio
            Me.C1PdfDocument1.DrawString(TextBox22.Text, Font12, Brushes.Black, r1, oSF) 'Along the row of Date

            ' Amounts use a narrow 80-wide box aligned right, so their digits end at the control's
            ' scaled X plus 80.
            r1 = New RectangleF(iX, iY, 80, 25)
            oSF.Alignment = StringAlignment.Far
            r1.X = iX + TextBox8.Location.X * dXRatio
            r1.Y = iY + TextBox8.Location.Y * dYRatio
            ' Empty boxes are skipped. Text that Double.Parse rejects throws into the Catch, which
            ' abandons the whole print.
            If TextBox8.TextLength > 0 Then Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox8.Text), 2).ToString.Replace("$", ""), Font12, Brushes.Black, r1, oSF)

            ' Only Y changes for boxes 9, 13, 14, 15, 18 and 19, so they stay in TextBox8's
            ' column.
            r1.Y = iY + TextBox9.Location.Y * dYRatio
            If TextBox9.TextLength > 0 Then Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox9.Text), 2).ToString.Replace("$", ""), Font12, Brushes.Black, r1, oSF)
            r1.Y = iY + TextBox13.Location.Y * dYRatio
            If TextBox13.TextLength > 0 Then Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox13.Text), 2).ToString.Replace("$", ""), Font12, Brushes.Black, r1, oSF)
            r1.Y = iY + TextBox14.Location.Y * dYRatio
            If TextBox14.TextLength > 0 Then Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox14.Text), 2).ToString.Replace("$", ""), Font12, Brushes.Black, r1, oSF)
            r1.Y = iY + TextBox15.Location.Y * dYRatio
            If TextBox15.TextLength > 0 Then Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox15.Text), 2).ToString.Replace("$", ""), Font12, Brushes.Black, r1, oSF)
            r1.Y = iY + TextBox18.Location.Y * dYRatio
            If TextBox18.TextLength > 0 Then Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox18.Text), 2).ToString.Replace("$", ""), Font12, Brushes.Black, r1, oSF)
            r1.Y = iY + TextBox19.Location.Y * dYRatio
            If TextBox19.TextLength > 0 Then Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox19.Text), 2).ToString.Replace("$", ""), Font12, Brushes.Black, r1, oSF)

            ' TextBox16 and TextBox17 are printed in their own column, starting from TextBox16's
            ' X.
            r1.X = iX + TextBox16.Location.X * dXRatio
            r1.Y = iY + TextBox16.Location.Y * dYRatio
            If TextBox16.TextLength > 0 Then Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox16.Text), 2).ToString.Replace("$", ""), Font12, Brushes.Black, r1, oSF)
            r1.Y = iY + TextBox17.Location.Y * dYRatio
            If TextBox17.TextLength > 0 Then Me.C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox17.Text), 2).ToString.Replace("$", ""), Font12, Brushes.Black, r1, oSF)

            ' The document must be saved before StartAndWaitProcess can open the file by its path.
            Me.C1PdfDocument1.Save(strReportFullName)

            Call StartAndWaitProcess(strReportFullName)

        Catch ex As Exception
            MsgBox("There was an error printing form." & ex.Message, vbExclamation, g_MSGText)
        Finally
            ' The PDF is removed once StartAndWaitProcess returns or an error occurs, so it is not
            ' kept on disk.
            If System.IO.File.Exists(strReportFullName) Then
                My.Computer.FileSystem.DeleteFile(strReportFullName)
            End If
            ' The fonts are created before the Try, so they are disposed here whether or not
            ' printing succeeded.
            Font12.Dispose()
            SmallFont.Dispose()
            boldFont.Dispose()
        End Try
    End Sub
#End Region

End Class
