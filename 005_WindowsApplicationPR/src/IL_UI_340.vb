' Fills a quarterly wage report screen for the current state, year and quarter, then prints that
' screen as a landscape PDF page. On load, the form picks a background image by g_Year and calls
' RetrieveInfomation. That method derives the quarter's dates and puts company details, monthly
' employee counts, wage totals, tax rates and computed amounts into text boxes and a grid.
' PrintReport reads those same controls back and scales each control's on-screen location into PDF
' coordinates, so the form's layout is the printed layout. Print draws the background image under
' the values; PrintOverlay draws the values alone.
Imports C1.C1Pdf
Imports C1.Win.C1Command
Imports WindowsApplication_PR.Module_MSG
Imports WindowsApplication_PR.Module_IL
Partial Class IL_UI_340
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub IL_UI_340_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        ' Year 2023 has its own form image and every other year uses the default one; PrintReport
        ' makes the same choice so the screen and the PDF match.
        Select Case g_Year
            Case 2023
                C1PictureBox1.BackgroundImage = My.Resources.IL_UI_340_23
            Case Else
                C1PictureBox1.BackgroundImage = My.Resources.IL_UI_340
        End Select
        ' This runs after the image is set and fills every control that PrintReport later reads.
        RetrieveInfomation()
    End Sub

    Private Sub RetrieveInfomation()
        'Title
        Dim m_strState As String = g_strState 'pass 1 more time in case of delay.

        'printing information
        Dim arrCom As Hashtable = New Hashtable


        Dim strYear As String = g_Year
        Dim strQuarter As String = g_Quarter
        ' Quarter Q starts in month 3Q-2, so Q=1 gives January and Q=4 gives October. Val returns
        ' 0 for non-numeric text, which gives month -2, and the Date constructor then throws.
        Dim datStart As Date = New Date(Val(strYear), 3 * Val(strQuarter) - 2, 1)
        ' Last day of the quarter: for Q=2, April 1 becomes June 1, then July 1 after
        ' AddMonths(1), then June 30 after AddDays(-1). Month+2 is at most 12, so the year never
        ' rolls over.
        Dim datEndDate As Date = New Date(datStart.Year, datStart.Month + 2, 1).AddMonths(1).AddDays(-1)

        ' arrCom is filled with integer keys that are read below: key 0 is the identification
        ' number, keys 1, 3 and 4 are single lines, and keys 5 to 7 are joined as "A, B C". Key 2
        ' is not used here.
        RetrieveCompanyInfomation(arrCom)

        'entity information
        TextBox17.Text = GetStateID(m_strState, PR_StateIDType._SUIID)
        TextBox18.Text = strYear & " - " & strQuarter
        TextBox19.Text = datEndDate.ToShortDateString
        TextBox1.Text = arrCom.Item(1)
        TextBox2.Text = arrCom.Item(3)
        TextBox3.Text = arrCom.Item(4)
        TextBox4.Text = arrCom.Item(5) & ", " & arrCom.Item(6) & " " & arrCom.Item(7)
        TextBox5.Text = arrCom.Item(0) 'EIN Federal Employer Identification Number., Or Other Entity Number, or SSN.

        ' Each month of the quarter gets its own employee count. For Q=1 the first month runs from
        ' January 1 to January 31, the day before February 1.
        Dim datFirstDay As Date = datStart
        Dim datLastDay As Date = New Date(datStart.Year, datStart.Month + 1, 1).AddDays(-1)
        TextBox20.Text = GetNumberOfEmployeesSubjecttoSUIForState(datFirstDay, datLastDay, m_strState, 0)


        ' The second month runs from the first of month+1 to the day before month+2 begins.
        datFirstDay = New Date(datStart.Year, datStart.Month + 1, 1)
        datLastDay = New Date(datStart.Year, datStart.Month + 2, 1).AddDays(-1)
        TextBox21.Text = GetNumberOfEmployeesSubjecttoSUIForState(datFirstDay, datLastDay, m_strState, 0)


        ' The third month ends on the quarter's last day computed above.
        datFirstDay = New Date(datStart.Year, datStart.Month + 2, 1)
        datLastDay = datEndDate
        TextBox22.Text = GetNumberOfEmployeesSubjecttoSUIForState(datFirstDay, datLastDay, m_strState, 0)

        ' Setup field 3 for the year and state is passed as the cap to the taxable-wage
        ' calculation.
        Dim dblStateMax As Decimal = GetStateSetupInfo(g_Year, m_strState, 3) 'state maximum base

        ' This must run before the branch below, which parses TextBox23 and TextBox24 as rates;
        ' while they are empty, Decimal.Parse would throw.
        RetrieveStateTaxesInformation()


        TextBox6.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(datStart, datEndDate, m_strState), 2)
        TextBox8.Text = FormatNumber(GetStateTaxableWagesForSUI(datStart, datEndDate, m_strState, dblStateMax, Nothing), 2)
        ' The formatted strings are parsed back to get excess wages; Decimal.Parse accepts the
        ' group separators that FormatNumber inserts. For example, 60,000.00 total minus 12,960.00
        ' taxable gives 47,040.00.
        TextBox7.Text = FormatNumber(Decimal.Parse(TextBox6.Text) - Decimal.Parse(TextBox8.Text), 2)
        ' Total wages above m_ConstTotalwages select the TextBox24 rate and put the result in
        ' TextBox10, with TextBox9 marked "X". At or below the threshold it is the reverse, using
        ' TextBox23. For example, 10,000.00 taxable at 0.03525 gives 352.50.
        If Decimal.Parse(TextBox6.Text) > m_ConstTotalwages Then
            TextBox9.Text = "X"

            TextBox10.Text = FormatNumber(Decimal.Parse(TextBox8.Text) * Decimal.Parse(TextBox24.Text), 2)
        Else
            TextBox10.Text = "X"
            TextBox9.Text = FormatNumber(Decimal.Parse(TextBox8.Text) * Decimal.Parse(TextBox23.Text), 2)
        End If

        ' These four lines always hold "X"; PrintReport skips non-numeric text, so they print
        ' blank.
        TextBox11.Text = "X"
        TextBox12.Text = "X"
        TextBox13.Text = "X"
        TextBox14.Text = "X"
        ' One of the two added fields always holds "X", so this sum depends on how ToDecimal
        ' converts that text.
        TextBox15.Text = FormatNumber(ToDecimal(TextBox9.Text) + ToDecimal(TextBox10.Text), 2)

        Dim dblAdd As Decimal
        ' dblAdd starts at 0 and is read back after the call, which receives the grid that
        ' PrintReport later prints row by row.
        IL_AddEmployeeSUIInfo(Me.C1FlexGrid1, dblAdd, datStart, datEndDate)
        TextBox16.Text = FormatNumber(dblAdd, 2)

    End Sub

  
    Private Sub RetrieveStateTaxesInformation()
        ' The type 1 and type 2 rates for the state and year are rounded to three decimals as text
        ' and converted back to Decimal on assignment.
        Dim dblEmployeeTax As Decimal = FormatNumber(Module_Main.GetStateTaxesInfo(g_strState, g_Year, 1), 3)
        Dim dblEmployerTax As Decimal = FormatNumber(Module_Main.GetStateTaxesInfo(g_strState, g_Year, 2), 3)

        ' Dividing by 100 turns a percent into a multiplier, so 3.525 becomes 0.03525. The rate
        ' from type 1 goes to TextBox23 and the rate from type 2 goes to TextBox24.
        TextBox23.Text = FormatNumber(dblEmployeeTax / 100, 5)
        TextBox24.Text = FormatNumber(dblEmployerTax / 100, 5)
    End Sub
    ''' <summary>
    ''' Field initializers run in the constructor, so this threshold is set before Load calls
    ''' RetrieveInfomation.
    ''' </summary>
    Dim m_ConstTotalwages As Decimal = 50000

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        PrintReport()
    End Sub


    ''' <summary>
    ''' When blnPrintOverlay is True the background image is skipped and only the values are drawn.
    ''' The PDF is written to strPathCheck and removed again in Finally.
    ''' </summary>
    Private Sub PrintReport(Optional ByVal blnPrintOverlay As Boolean = False)
        Dim fntArial10B As Font = New Font("Microsoft Sans Serif", 11)
        Dim fntArial6 As Font = New Font("Microsoft Sans Serif", 8)
        C1PictureBox1.Focus()
        'start to check and out put resutls.
        C1PdfDocument1.Clear()
        Dim strPathPrep As String = g_strDatabasePath & g_strMyCompanyID & "\generated_PDF\QFile_Download_flat_file"
        Dim strPathCheck As String = strPathPrep & "\il-40.pdf"
        If Not System.IO.Directory.Exists(strPathPrep) Then System.IO.Directory.CreateDirectory(strPathPrep)

        Dim intX As Integer = 0
        Dim intY As Integer = 0
        ' Form pixel positions map to PDF points by these ratios; for example, a control at X=400,
        ' Y=200 is drawn at 290, 142.
        Dim sngRatioX As Single = 725 / 1000
        Dim sngRatioY As Single = 710 / 1000

        Dim rect As RectangleF = C1PdfDocument1.PageRectangle
        Dim sf As New StringFormat

        Try
            Dim backgroundimage As Image
            Select Case g_Year
                Case 2023
                    backgroundimage = My.Resources.IL_UI_340_23
                Case Else
                    backgroundimage = My.Resources.IL_UI_340
            End Select
            With C1PdfDocument1
                .Landscape = True
                If blnPrintOverlay = False Then
                    .DrawImage(backgroundimage, C1PdfDocument1.PageRectangle)
                End If

                sf.LineAlignment = StringAlignment.Center
                sf.Alignment = StringAlignment.Near

                ' Each field is a 1000-wide, 25-high box centred vertically on the scaled
                ' position. The next three fields set only Y, so they keep TextBox1's X and print
                ' in the same column.
                rect = New RectangleF(intX, intY, 1000, 25)
                rect.Y = intY + TextBox1.Location.Y * sngRatioY
                rect.X = intX + TextBox1.Location.X * sngRatioX
                C1PdfDocument1.DrawString(TextBox1.Text, fntArial10B, Brushes.Black, rect, sf)


                rect.Y = intY + TextBox2.Location.Y * sngRatioY
                C1PdfDocument1.DrawString(TextBox2.Text, fntArial10B, Brushes.Black, rect, sf)

                rect.Y = intY + TextBox3.Location.Y * sngRatioY
                C1PdfDocument1.DrawString(TextBox3.Text, fntArial10B, Brushes.Black, rect, sf)

                rect.Y = intY + TextBox4.Location.Y * sngRatioY
                C1PdfDocument1.DrawString(TextBox4.Text, fntArial10B, Brushes.Black, rect, sf)


                'EIN Federal Employer Identification Number., Or Other Entity Number, or SSN.
                rect.Y = intY + TextBox5.Location.Y * sngRatioY
                rect.X = intX + TextBox5.Location.X * sngRatioX
                C1PdfDocument1.DrawString(TextBox5.Text, fntArial10B, Brushes.Black, rect, sf)

                ' TextBox18 and TextBox19 set only X and keep this Y, so all three print on one
                ' line in the smaller 8-point font.
                rect.Y = intY + TextBox17.Location.Y * sngRatioY
                rect.X = intX + TextBox17.Location.X * sngRatioX
                C1PdfDocument1.DrawString(TextBox17.Text, fntArial6, Brushes.Black, rect, sf)

                rect.X = intX + TextBox18.Location.X * sngRatioX
                C1PdfDocument1.DrawString(TextBox18.Text, fntArial6, Brushes.Black, rect, sf)

                rect.X = intX + TextBox19.Location.X * sngRatioX
                C1PdfDocument1.DrawString(TextBox19.Text, fntArial6, Brushes.Black, rect, sf)

                'group header right upper outlay
                'general information
                If CheckBox1.Checked = True Then
                    ' The check mark is raised 6 points above the box's scaled position.
                    rect.Y = intY + CheckBox1.Location.Y * sngRatioY - 6
                    rect.X = intX + CheckBox1.Location.X * sngRatioX
                    C1PdfDocument1.DrawString("x", fntArial10B, Brushes.Black, rect, sf)
                End If


                ' TextBox21 and TextBox22 keep this Y, so the three monthly counts print on one
                ' line.
                rect.Y = intY + TextBox20.Location.Y * sngRatioY
                rect.X = intX + TextBox20.Location.X * sngRatioX
                C1PdfDocument1.DrawString(TextBox20.Text, fntArial10B, Brushes.Black, rect, sf)

                rect.X = intX + TextBox21.Location.X * sngRatioX
                C1PdfDocument1.DrawString(TextBox21.Text, fntArial10B, Brushes.Black, rect, sf)

                rect.X = intX + TextBox22.Location.X * sngRatioX
                C1PdfDocument1.DrawString(TextBox22.Text, fntArial10B, Brushes.Black, rect, sf)

                rect.X = intX + TextBox23.Location.X * sngRatioX
                rect.Y = intY + TextBox23.Location.Y * sngRatioY
                C1PdfDocument1.DrawString(TextBox23.Text, fntArial10B, Brushes.Black, rect, sf)

                ' TextBox24 keeps TextBox23's X and prints directly below it.
                rect.Y = intY + TextBox24.Location.Y * sngRatioY
                C1PdfDocument1.DrawString(TextBox24.Text, fntArial10B, Brushes.Black, rect, sf)

                Dim intRowCount As Integer = 0
                Dim intCLRowCounter As Integer = 1
                Dim intHeightOfRow As Integer = 14

                Dim sngTotalWages As Single = 0
                For i As Integer = 0 To Me.C1FlexGrid1.Rows.Count - 1
                    ' Only the first 37 grid rows are drawn; later rows are passed over. Each row
                    ' sits 14 points below the previous one from TextBox25's scaled Y, so row
                    ' count 9 lands 126 points lower.
                    If intRowCount < 37 Then
                        rect = New RectangleF(intX, intY, 1000, 25)
                        sf.LineAlignment = StringAlignment.Center
                        sf.Alignment = StringAlignment.Near


                        rect.Y = intY + TextBox25.Location.Y * sngRatioY + intHeightOfRow * intRowCount
                        rect.X = intX + TextBox25.Location.X * sngRatioX

                        ' Appending "" turns an empty cell into text before commas are stripped;
                        ' column 2 is printed with ToString directly.
                        C1PdfDocument1.DrawString((Me.C1FlexGrid1.Item(i, 1) & "").Replace(",", ""), fntArial10B, Brushes.Black, rect, sf)
                        rect.X = intX + TextBox26.Location.X * sngRatioX
                        C1PdfDocument1.DrawString(Me.C1FlexGrid1.Item(i, 2).ToString, fntArial10B, Brushes.Black, rect, sf)


                        ' Amounts are right-aligned in a 70-point box that starts at TextBox27's
                        ' X, so their right edge lines up at X+70.
                        rect = New RectangleF(intX, intY, 70, 25)
                        sf.Alignment = StringAlignment.Far
                        rect.Y = intY + TextBox27.Location.Y * sngRatioY + intHeightOfRow * intRowCount
                        rect.X = intX + TextBox27.Location.X * sngRatioX
                        C1PdfDocument1.DrawString(FormatNumber(Me.C1FlexGrid1.Item(i, 3), 2).ToString.Replace(",", ""), fntArial10B, Brushes.Black, rect, sf)

                        intRowCount = intRowCount + 1
                    End If
                Next


                ' The totals below use the same right-aligned 70-point box, each at its own
                ' control's position.
                rect = New RectangleF(intX, intY, 70, 25)
                sf.Alignment = StringAlignment.Far
                rect.Y = intY + TextBox6.Location.Y * sngRatioY
                rect.X = intX + TextBox6.Location.X * sngRatioX


                C1PdfDocument1.DrawString(FormatNumber(TextBox6.Text, 2).ToString.Replace(",", ""), fntArial10B, Brushes.Black, rect, sf)


                rect.Y = intY + TextBox7.Location.Y * sngRatioY
                rect.X = intX + TextBox7.Location.X * sngRatioX
                C1PdfDocument1.DrawString(FormatNumber(TextBox7.Text, 2).ToString.Replace(",", ""), fntArial10B, Brushes.Black, rect, sf)

                rect.Y = intY + TextBox8.Location.Y * sngRatioY
                rect.X = intX + TextBox8.Location.X * sngRatioX
                C1PdfDocument1.DrawString(FormatNumber(TextBox8.Text, 2).ToString.Replace(",", ""), fntArial10B, Brushes.Black, rect, sf)

                rect.Y = intY + TextBox9.Location.Y * sngRatioY
                rect.X = intX + TextBox9.Location.X * sngRatioX
                ' IsNumeric skips the "X" markers, so only the computed amount on each of these
                ' lines prints.
                If IsNumeric(TextBox9.Text) Then C1PdfDocument1.DrawString(FormatNumber(TextBox9.Text, 2).ToString.Replace(",", ""), fntArial10B, Brushes.Black, rect, sf)

                rect.Y = intY + TextBox10.Location.Y * sngRatioY
                rect.X = intX + TextBox10.Location.X * sngRatioX
                If IsNumeric(TextBox10.Text) Then C1PdfDocument1.DrawString(FormatNumber(TextBox10.Text, 2).ToString.Replace(",", ""), fntArial10B, Brushes.Black, rect, sf)


                rect.Y = intY + TextBox11.Location.Y * sngRatioY
                rect.X = intX + TextBox11.Location.X * sngRatioX
                If IsNumeric(TextBox11.Text) Then C1PdfDocument1.DrawString(FormatNumber(TextBox11.Text, 2).ToString.Replace(",", ""), fntArial10B, Brushes.Black, rect, sf)

                rect.Y = intY + TextBox12.Location.Y * sngRatioY
                rect.X = intX + TextBox12.Location.X * sngRatioX
                If IsNumeric(TextBox12.Text) Then C1PdfDocument1.DrawString(FormatNumber(TextBox12.Text, 2).ToString.Replace(",", ""), fntArial10B, Brushes.Black, rect, sf)

                rect.Y = intY + TextBox13.Location.Y * sngRatioY
                rect.X = intX + TextBox13.Location.X * sngRatioX
                If IsNumeric(TextBox13.Text) Then C1PdfDocument1.DrawString(FormatNumber(TextBox13.Text, 2).ToString.Replace(",", ""), fntArial10B, Brushes.Black, rect, sf)

                rect.Y = intY + TextBox14.Location.Y * sngRatioY
                rect.X = intX + TextBox14.Location.X * sngRatioX
                If IsNumeric(TextBox14.Text) Then C1PdfDocument1.DrawString(FormatNumber(TextBox14.Text, 2).ToString.Replace(",", ""), fntArial10B, Brushes.Black, rect, sf)

                rect.Y = intY + TextBox15.Location.Y * sngRatioY
                rect.X = intX + TextBox15.Location.X * sngRatioX
                C1PdfDocument1.DrawString(FormatNumber(TextBox15.Text, 2).ToString.Replace(",", ""), fntArial10B, Brushes.Black, rect, sf)

                rect.Y = intY + TextBox16.Location.Y * sngRatioY
                rect.X = intX + TextBox16.Location.X * sngRatioX
                C1PdfDocument1.DrawString(FormatNumber(TextBox16.Text, 2).ToString.Replace(",", ""), fntArial10B, Brushes.Black, rect, sf)

                ' The file is saved and handed to StartAndWaitProcess. Finally deletes it once
                ' that call returns or after any error, so no PDF stays in the folder after this
                ' method.
                C1PdfDocument1.Save(strPathCheck)
                StartAndWaitProcess(strPathCheck)
            End With
        Catch ex As Exception
            ' Errors from drawing, saving or launching are shown in a message box, and the method
            ' then returns normally.
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            If System.IO.File.Exists(strPathCheck) Then
                My.Computer.FileSystem.DeleteFile(strPathCheck)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Prints the values without the background image.
    ''' </summary>
    Private Sub ActPrintOverlay_Click(sender As Object, e As EventArgs) Handles ActPrintOverlay.Click
        PrintReport(True)
    End Sub
End Class
