' Fills in and prints a year-specific form for the current state. The load handler picks the blank
' form image for g_Year and calls RetrieveInfomation, which fills the on-screen boxes with company
' details, annual wage and tax totals and four quarterly withholding amounts. PrintReport then
' draws the same year's image onto a C1 PDF page and writes each box's text over it. Some boxes
' print at fixed page coordinates and the rest at their on-screen positions scaled down. The PDF
' is saved to a temporary file, handed to StartAndWaitProcess, and deleted afterwards.
Imports C1.Win.C1Ribbon
Imports System.IO

Friend Class AZ_A1_R_18

    ''' <summary>
    ''' Closes the form without printing; nothing entered on it is kept.
    ''' </summary>
    Private Sub ActCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub AZ_A1_R_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.VisualStyle = g_ProgramVisualStyle

        ' Only 2021 to 2025 have an image here; for any other year the picture box keeps the
        ' background it already had.
        Select Case g_Year
            Case Is = 2025
                Me.C1PictureBox1.BackgroundImage = My.Resources._25_AZ_A1_R
            Case Is = 2024
                Me.C1PictureBox1.BackgroundImage = My.Resources._24_AZ_A1_R
            Case Is = 2023
                Me.C1PictureBox1.BackgroundImage = My.Resources._23_AZ_A1_R
            Case Is = 2022
                Me.C1PictureBox1.BackgroundImage = My.Resources._22_AZ_A1_R
            Case Is = 2021
                Me.C1PictureBox1.BackgroundImage = My.Resources._21_AZ_A1_R
        End Select
        RetrieveInfomation()
    End Sub

    ''' <summary>
    ''' Reads the global year and state and fills the boxes that PrintReport later prints, so it
    ''' must run before printing.
    ''' </summary>
    Private Sub RetrieveInfomation()
        Dim strState As String = g_strState
        Dim tmpStartDate, tmpEndDate As Date
        Dim dblTotalDeductionAmount As Decimal
        Dim dblTotalPaidTax As Decimal
        Dim dblSubjectWages, dblTotalTax As Decimal
        Dim hstResult As New Hashtable
        Dim strYear As String
        Dim intCount As Integer
        Dim strQuarter As String
        strYear = g_Year
        strQuarter = g_Quarter
        ' Val turns the global year into a number, so a year of 2024 gives the range 1 Jan 2024 to
        ' 31 Dec 2024 for the annual totals.
        tmpStartDate = New Date(Val(strYear), 1, 1)
        tmpEndDate = New Date(tmpStartDate.Year, 12, 31)
        '   Page 1
        RetrieveCompanyInfomation(hstResult)
        TextBox4.Text = hstResult(0)
        TextBox6.Text = hstResult(1)
        TextBox7.Text = hstResult(3)
        ' Key 5 is followed by a comma and keys 6 and 7 by a space, so parts "A", "B" and "C" give
        ' "A, B C".
        TextBox8.Text = hstResult(5) & ", " & hstResult(6) & " " & hstResult(7)
        TextBox9.Text = hstResult(8)

        intCount = 0
        dblSubjectWages = 0
        dblTotalTax = 0
        '   All entities
        dblSubjectWages = GetStateTotalSubjectWagesSWTPaid(tmpStartDate, tmpEndDate, strState)
        TextBox11.Text = FormatNumber(dblSubjectWages, 2)
        TextBox12.Text = GetNumberOfEmployeesSubjecttoSWTForState(tmpStartDate, tmpEndDate, strState)

        '   W2 Box 16 
        RetrieveStateW2Information(intCount, dblSubjectWages, dblTotalTax, g_Year, g_strState)
        TextBox10.Text = FormatNumber(dblTotalTax, 2)
        TextBox13.Text = intCount.ToString

        dblTotalDeductionAmount = 0
        dblTotalPaidTax = 0
        ' Each pass covers one calendar quarter, and each quarter's amount is added into
        ' dblTotalPaidTax for TextBox19.
        For intLoop As Integer = 1 To 4
            ' The start month is 3n-2, giving 1, 4, 7 and 10 for the four passes.
            tmpStartDate = New Date(Val(strYear), 3 * intLoop - 2, 1)
            ' tmp is the first day of the quarter's last month. Adding one month and subtracting
            ' one day gives its last day: for pass 1, tmp is 1 Mar, so the end is 1 Apr - 1 = 31
            ' Mar. For pass 4, 1 Dec becomes 1 Jan of the next year, minus one day = 31 Dec.
            Dim tmp As New Date(tmpStartDate.Year, tmpStartDate.Month + 2, 1)
            With tmp
                tmpEndDate = .AddMonths(1).AddDays(-1)
            End With

            ' Fetches state withholding for all employees over the quarter's dates only.
            dblTotalDeductionAmount = GetStateDeductionAmountExept1099ForAllEmployees(tmpStartDate, tmpEndDate, strState, PR_DeductionDefault._StateWT)
            Select Case intLoop
                Case Is = 1
                    TextBox15.Text = FormatNumber(dblTotalDeductionAmount, 2)
                Case Is = 2
                    TextBox16.Text = FormatNumber(dblTotalDeductionAmount, 2)
                Case Is = 3
                    TextBox17.Text = FormatNumber(dblTotalDeductionAmount, 2)
                Case Is = 4
                    TextBox18.Text = FormatNumber(dblTotalDeductionAmount, 2)
            End Select
            dblTotalPaidTax += dblTotalDeductionAmount
        Next intLoop
        ' The annual total is the sum of the four quarters, e.g. 100 + 200 + 150 + 50 = 500.00.
        TextBox19.Text = FormatNumber(dblTotalPaidTax, 2)
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub

    Private Sub PrintReport()
        Dim tmpFont As New Font("Verdana", 11)
        Dim tmpFont2 As New Font("Verdana", 9)

        ' Moves focus to the picture box before any positions are read.
        C1PictureBox1.Focus()
        C1PdfDocument1.Clear()

        Dim s1 As String
        ' The temporary PDF goes in the current company's folder under the database path, and the
        ' Finally block deletes it.
        Dim tmpFoldername As String = g_strDatabasePath + g_strMyCompanyID + "\"
        s1 = tmpFoldername & "tmpAZA1R.pdf"
        ' Get data positions
        Dim shiftX As Integer = 0
        Dim shiftY As Integer = 0
        Dim tmpScale As Single = 0.725
        Dim tmpScale1 As Single = 0.725 - 0.01
        Dim tmpScaleY As Single = 0.715

        Dim pos As RectangleF
        pos = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat()
        Try
            ' Several positions below come from control Location values, which shift while the
            ' panel is scrolled. Resetting the scroll to the top when the picture starts above the
            ' visible area makes them match the form layout.
            If C1PictureBox1.Bounds.Location.Y < 0 Then
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If
            Dim img As System.Drawing.Image
            img = Nothing
            Select Case g_Year
                Case Is = 2025
                    img = My.Resources._25_AZ_A1_R
                Case Is = 2024
                    img = My.Resources._24_AZ_A1_R
                Case Is = 2023
                    img = My.Resources._23_AZ_A1_R
                Case Is = 2022
                    img = My.Resources._22_AZ_A1_R
                Case Else
                    ' Other years print on the 2021 image the screen shows for them.
                    img = My.Resources._21_AZ_A1_R
            End Select
            ' The form image is stretched over the whole page, and all text is then drawn on top
            ' of it.
            C1PdfDocument1.DrawImage(img, C1PdfDocument1.PageRectangle)

            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            ' Text boxes are 1000 wide and 25 high, left-aligned and vertically centred on pos.Y.
            pos = New RectangleF(shiftX, shiftY, 1000, 25)

            ' From 2022 on, the header block prints 10 points higher than on the 2021 layout (115
            ' instead of 125). TextBox4 sits on the right at X 405, and the other four lines are
            ' stacked 24 points apart at X 38.
            If g_Year > 2021 Then
                pos.Y = shiftY + 115
                pos.X = shiftX + 405
                C1PdfDocument1.DrawString(TextBox4.Text, tmpFont, Brushes.Black, pos, sf)
                pos.X = shiftX + 38
                pos.Y = shiftY + 115
                C1PdfDocument1.DrawString(TextBox6.Text, tmpFont, Brushes.Black, pos, sf)
                pos.Y = shiftY + 139
                C1PdfDocument1.DrawString(TextBox7.Text, tmpFont, Brushes.Black, pos, sf)
                pos.Y = shiftY + 163
                C1PdfDocument1.DrawString(TextBox8.Text, tmpFont, Brushes.Black, pos, sf)
                pos.Y = shiftY + 187
                C1PdfDocument1.DrawString(TextBox9.Text, tmpFont, Brushes.Black, pos, sf)
            Else
                pos.Y = shiftY + 125
                pos.X = shiftX + 405
                C1PdfDocument1.DrawString(TextBox4.Text, tmpFont, Brushes.Black, pos, sf)
                pos.X = shiftX + 38
                pos.Y = shiftY + 125
                C1PdfDocument1.DrawString(TextBox6.Text, tmpFont, Brushes.Black, pos, sf)
                pos.Y = shiftY + 149
                C1PdfDocument1.DrawString(TextBox7.Text, tmpFont, Brushes.Black, pos, sf)
                pos.Y = shiftY + 173
                C1PdfDocument1.DrawString(TextBox8.Text, tmpFont, Brushes.Black, pos, sf)
                pos.Y = shiftY + 197
                C1PdfDocument1.DrawString(TextBox9.Text, tmpFont, Brushes.Black, pos, sf)

            End If

            ' The two count boxes print at fixed points 12 apart in both layouts.
            pos.X = shiftX + 478
            pos.Y = shiftY + 378
            C1PdfDocument1.DrawString(TextBox12.Text, tmpFont, Brushes.Black, pos, sf)
            pos.Y = shiftY + 390
            C1PdfDocument1.DrawString(TextBox13.Text, tmpFont, Brushes.Black, pos, sf)


            pos.X = shiftX + 43
            ' From here on, positions are scaled from the screen layout: X times 0.725 and Y times
            ' 0.715. A box at (600, 500) on screen prints at (435, 357.5).
            pos.Y = shiftY + TextBox27.Location.Y * tmpScaleY
            C1PdfDocument1.DrawString(TextBox27.Text, tmpFont, Brushes.Black, pos, sf)
            pos.Y = shiftY + TextBox28.Location.Y * tmpScaleY
            C1PdfDocument1.DrawString(TextBox28.Text, tmpFont, Brushes.Black, pos, sf)
            pos.Y = shiftY + TextBox29.Location.Y * tmpScaleY
            C1PdfDocument1.DrawString(TextBox29.Text, tmpFont, Brushes.Black, pos, sf)

            pos.X = shiftX + TextBox3.Location.X * tmpScale
            pos.Y = shiftY + TextBox3.Location.Y * tmpScaleY
            C1PdfDocument1.DrawString(TextBox3.Text, tmpFont, Brushes.Black, pos, sf)
            pos.X = shiftX + TextBox2.Location.X * tmpScale
            C1PdfDocument1.DrawString(TextBox2.Text, tmpFont, Brushes.Black, pos, sf)
            pos.X = shiftX + TextBox1.Location.X * tmpScale
            pos.Y = shiftY + TextBox1.Location.Y * tmpScaleY
            C1PdfDocument1.DrawString(TextBox1.Text, tmpFont, Brushes.Black, pos, sf)
            pos.X = shiftX + TextBox20.Location.X * tmpScale
            C1PdfDocument1.DrawString(TextBox20.Text, tmpFont, Brushes.Black, pos, sf)
            pos.X = shiftX + TextBox21.Location.X * tmpScale
            pos.Y = shiftY + TextBox21.Location.Y * tmpScaleY
            C1PdfDocument1.DrawString(TextBox21.Text, tmpFont, Brushes.Black, pos, sf)
            pos.X = shiftX + TextBox22.Location.X * tmpScale
            C1PdfDocument1.DrawString(TextBox22.Text, tmpFont, Brushes.Black, pos, sf)
            pos.X = shiftX + TextBox23.Location.X * tmpScale
            pos.Y = shiftY + TextBox23.Location.Y * tmpScaleY
            C1PdfDocument1.DrawString(TextBox23.Text, tmpFont, Brushes.Black, pos, sf)
            pos.X = shiftX + TextBox5.Location.X * tmpScale
            C1PdfDocument1.DrawString(TextBox5.Text, tmpFont, Brushes.Black, pos, sf)
            pos.X = shiftX + TextBox24.Location.X * tmpScale
            pos.Y = shiftY + TextBox24.Location.Y * tmpScaleY
            C1PdfDocument1.DrawString(TextBox24.Text, tmpFont, Brushes.Black, pos, sf)
            pos.X = shiftX + TextBox25.Location.X * tmpScale
            C1PdfDocument1.DrawString(TextBox25.Text, tmpFont, Brushes.Black, pos, sf)
            pos.X = shiftX + TextBox26.Location.X * tmpScale
            C1PdfDocument1.DrawString(TextBox26.Text, tmpFont, Brushes.Black, pos, sf)

            ' A ticked check box prints an "X" at its screen position scaled by 0.715 on both
            ' axes. CheckBox6 and CheckBox5 are moved a further point to the right.
            If CheckBox1.Checked = True Then
                pos.Y = shiftY + CheckBox1.Location.Y * tmpScale1
                pos.X = shiftX + CheckBox1.Location.X * tmpScale1
                C1PdfDocument1.DrawString("X", tmpFont, Brushes.Black, pos, sf)
            End If
            If CheckBox2.Checked Then
                pos.Y = shiftY + CheckBox2.Location.Y * tmpScale1
                pos.X = shiftX + CheckBox2.Location.X * tmpScale1
                C1PdfDocument1.DrawString("X", tmpFont, Brushes.Black, pos, sf)

            End If
            If CheckBox6.Checked Then
                pos.Y = shiftY + CheckBox6.Location.Y * tmpScale1
                pos.X = shiftX + CheckBox6.Location.X * tmpScale1 + 1
                C1PdfDocument1.DrawString("X", tmpFont, Brushes.Black, pos, sf)
            End If
            If CheckBox5.Checked Then
                pos.Y = shiftY + CheckBox5.Location.Y * tmpScale1
                pos.X = shiftX + CheckBox5.Location.X * tmpScale1 + 1
                C1PdfDocument1.DrawString("X", tmpFont, Brushes.Black, pos, sf)
            End If
            'Money fields
            pos = New RectangleF(shiftX, shiftY, 80, 25)
            ' Money boxes are 80 wide and right-aligned, so the amounts' right edges line up at X
            ' + 80.
            sf.Alignment = StringAlignment.Far
            pos.X = shiftX + 477
            pos.Y = shiftY + 352
            ' Double.Parse throws on an empty or non-numeric box, which stops drawing and goes to
            ' the Catch message. The Replace removes any currency sign the formatting might add.
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox10.Text), 2).ToString.Replace("$", ""), tmpFont, Brushes.Black, pos, sf)
            pos.Y = shiftY + 365
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox11.Text), 2).ToString.Replace("$", ""), tmpFont, Brushes.Black, pos, sf)
            ' TextBox14 is optional and prints with no decimals only when it has text.
            If TextBox14.Text.Length <> 0 Then
                pos.Y = shiftY + 408
                C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox14.Text), 0).ToString.Replace("$", ""), tmpFont, Brushes.Black, pos, sf)
            End If

            ' The four quarterly amounts and their total print in one column 12 points apart.
            pos.X = shiftX + 378
            pos.Y = shiftY + 438
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox15.Text), 2).ToString.Replace("$", ""), tmpFont, Brushes.Black, pos, sf)
            pos.Y = shiftY + 450
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox16.Text), 2).ToString.Replace("$", ""), tmpFont, Brushes.Black, pos, sf)
            pos.Y = shiftY + 462
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox17.Text), 2).ToString.Replace("$", ""), tmpFont, Brushes.Black, pos, sf)
            pos.Y = shiftY + 474
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox18.Text), 2).ToString.Replace("$", ""), tmpFont, Brushes.Black, pos, sf)
            pos.Y = shiftY + 486
            C1PdfDocument1.DrawString(FormatNumber(Double.Parse(TextBox19.Text), 2).ToString.Replace("$", ""), tmpFont, Brushes.Black, pos, sf)

            ' Saving happens only after every field is drawn, so any error before this point
            ' leaves no file behind.
            C1PdfDocument1.Save(s1)

            StartAndWaitProcess(s1)
        Catch ex As Exception
            MsgBox("The following error occurs while printing:  " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs after StartAndWaitProcess returns or after an error, so the temporary PDF is
            ' removed in both cases.
            If File.Exists(s1) Then
                My.Computer.FileSystem.DeleteFile(s1)
            End If
            tmpFont.Dispose()
            tmpFont2.Dispose()
        End Try
    End Sub


End Class
