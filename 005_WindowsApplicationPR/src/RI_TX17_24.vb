' Fills a quarterly state unemployment-insurance (SUI) return from payroll data and prints it as a
' PDF drawn over a scanned image of the form. On load the form checks the radio button for the
' global quarter and calls RetrieveInfomation, which works out the quarter's dates, fills the
' company fields, monthly employee counts, rates, wage lines and tax lines, and fills the detail
' grid. PrintReport reads those same text boxes and grid cells back and turns each control's
' on-screen location into a PDF position. Printing therefore depends on RetrieveInfomation having
' run and on where the controls sit on the form. The global year, quarter and state drive both
' steps.
Imports System.IO
Imports C1.C1Pdf
Partial Friend Class RI_TX17_24
    ''' <summary>
    ''' Closes the form without printing or saving anything.
    ''' </summary>
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub RI_TX17_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle

        ' Only quarters 1 to 4 check a radio button; any other value leaves all four unchecked.
        Select Case g_Quarter
            Case 1
                Me.RadioButton1.Checked = True
            Case 2
                Me.RadioButton2.Checked = True
            Case 3
                Me.RadioButton3.Checked = True
            Case 4
                Me.RadioButton4.Checked = True
        End Select
        ' Runs during Load, so every field is filled before the user can press Print.
        RetrieveInfomation()
    End Sub

    Private Sub RetrieveInfomation()
        Dim curState As String = g_strState

        Dim tmpYear As String = CStr(g_Year)
        Dim tmpQuarter As String = CStr(g_Quarter)


        Dim StartDate As Date
        Dim EndDate As Date
        Dim DueDate As Date
        ' The quarter's first month is 3 × quarter − 2. For example, quarter 3 gives month 7, so
        ' StartDate is July 1.
        StartDate = New Date(CInt(Val(tmpYear)), 3 * Val(tmpQuarter) - 2, 1)

        ' In DateSerial, day 0 means the last day of the month before. Start month + 3 with day 0
        ' is therefore the quarter's last day. July gives month 10, day 0, which is September 30.
        ' For quarter 4, month 13 rolls into the next January, so the result is December 31.
        EndDate = DateSerial(StartDate.Year, StartDate.Month + 2 + 1, 0)
        ' Takes the first day of the quarter's third month, adds two months and steps back one
        ' day, which gives the last day of the month after the quarter. July gives September 1,
        ' then November 1, then October 31. Quarter 4 gives December 1, then February 1, then
        ' January 31 of the next year.
        DueDate = New Date(StartDate.Year, StartDate.Month + 2, 1).AddMonths(2).AddDays(-1)


        ' The background image is chosen by year. For any other year Close is called, but
        ' execution continues in this method, so the remaining fields are still filled.
        Select Case g_Year
            Case 2025
                C1PictureBox1.BackgroundImage = My.Resources.RI_TX17_25
            Case 2024
                C1PictureBox1.BackgroundImage = My.Resources.RI_TX17_24

            Case Else
                Me.Close()
        End Select


        TextBox6.Text = Format(DueDate, "MM/dd/yyyy")

        '1 - Company Information
        Dim dataCompanyInfo As New Hashtable
        ' The helper fills the hashtable with integer keys; only keys 1, 3, 4, 5, 6 and 7 are read
        ' here.
        RetrieveCompanyInfomation(dataCompanyInfo)
        TextBox1.Text = dataCompanyInfo(1)
        TextBox2.Text = dataCompanyInfo(3)
        TextBox3.Text = dataCompanyInfo(4)
        TextBox4.Text = dataCompanyInfo(5) & ", " & dataCompanyInfo(6) & " " & dataCompanyInfo(7)
        ' The ID shown here is the SUI type returned by GetStateID for the current state.
        TextBox27.Text = GetStateID(curState, PR_StateIDType._SUIID)

        '2 - Number of Employees Subject to SUI - Month 1
        '3 - Number of Employees Subject to SUI - Month 2
        '4 - Number of Employees Subject to SUI - Month 3
        Dim MonthStartDate, MonthEndDate As DateTime

        ' Month 1 runs from the quarter start to the last day of that month, again using the day-0
        ' rule. For example, January 1 to January 31.
        MonthStartDate = StartDate
        MonthEndDate = DateSerial(MonthStartDate.Year, MonthStartDate.Month + 1, 0)
        TextBox7.Text = GetNumberOfEmployeesSubjecttoSUIForState(MonthStartDate, MonthEndDate, curState, 0)

        ' Month 2 ends on day 0 of start month + 2. In quarter 1 that is DateSerial(y, 3, 0),
        ' which is February 28 or 29. The start date is computed next, from the same StartDate, so
        ' the order of these two lines does not matter.
        MonthEndDate = DateSerial(StartDate.Year, StartDate.Month + 2, 0)
        MonthStartDate = DateSerial(StartDate.Year, StartDate.Month + 1, 1)
        TextBox8.Text = GetNumberOfEmployeesSubjecttoSUIForState(MonthStartDate, MonthEndDate, curState, 0)


        ' Month 3 reuses EndDate, so it always ends on the quarter's last day.
        MonthStartDate = DateSerial(StartDate.Year, StartDate.Month + 2, 1)
        MonthEndDate = EndDate
        TextBox9.Text = GetNumberOfEmployeesSubjecttoSUIForState(MonthStartDate, MonthEndDate, curState, 0)

        Dim dblStateSetupInfo As Decimal
        ' Setup item 3 fills two display boxes and is also the limit passed for the subject wages
        ' below. Item 5 is the limit for the second wage figure.
        dblStateSetupInfo = GetStateSetupInfo(g_Year, curState, 3)
        TextBox30.Text = FormatCurrency(dblStateSetupInfo, 0)
        TextBox31.Text = FormatCurrency(dblStateSetupInfo, 0)

        Dim dblExpenseReductionMaxWage As Decimal
        dblExpenseReductionMaxWage = GetStateSetupInfo(g_Year, curState, 5)
        TextBox32.Text = FormatCurrency(dblExpenseReductionMaxWage, 0)

        Dim R1 As Decimal
        ' FormatNumber returns a string, and assigning it to a Decimal converts it back, so the
        ' rate is rounded to 2 places. The display then shows that rate divided by 100 as well.
        ' For example, 1.20 shows as "0.0120% of 1.20%".
        R1 = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 1), 2)
        TextBox21.Text = FormatNumber(R1 / 100, 4) & "% of " & FormatNumber(R1, 2) & "%"

        Dim R2 As Decimal
        ' Uses rate item 2, applied below to the same subject wages as R1.
        R2 = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 2), 2)
        TextBox28.Text = FormatNumber(R2 / 100, 4) & "% of " & FormatNumber(R2, 2) & "%"

        Dim R3 As Decimal
        ' Uses rate item 4, applied below to the wages limited by setup item 5.
        R3 = FormatNumber(GetStateTaxesInfo(g_strState, g_Year, 4), 2)
        TextBox29.Text = FormatNumber(R3 / 100, 4) & "% of " & FormatNumber(R3, 2) & "%"

        '5 - Total Subject and Excess Wages Subject to SUI this quarter
        TextBox10.Text = FormatNumber(GetStateTotalSubjectWagesSUIPaid(StartDate, EndDate, curState), 2)


        '6 - Subject Wages Paid for Current Quarter
        TextBox11.Text = FormatNumber(GetStateTaxableWagesForSUI(StartDate, EndDate, curState, dblStateSetupInfo, Nothing), 2)

        ' Parses the formatted wage text back to a number. Decimal.Parse accepts the group
        ' separators that FormatNumber adds. For example, wages of 10,000.00 at R1 = 1.20 give
        ' 120.00.
        TextBox14.Text = FormatNumber((Decimal.Parse(TextBox11.Text) * R1) / 100, 2)

        TextBox19.Text = TextBox11.Text
        TextBox15.Text = FormatNumber((Decimal.Parse(TextBox11.Text) * R2) / 100, 2)

        '7 - Excess Wages due last quarter Previously paid
        TextBox18.Text = FormatNumber(GetStateTaxableWagesForSUI(StartDate, EndDate, curState, dblExpenseReductionMaxWage, Nothing), 2)

        ' R3 is applied to the wages computed with the item-5 limit, not to TextBox11.
        TextBox16.Text = FormatNumber((Decimal.Parse(TextBox18.Text) * R3) / 100, 2)

        '8 - Total SUI TAXES due for the quarter
        TextBox17.Text = FormatNumber(Decimal.Parse(TextBox14.Text) + Decimal.Parse(TextBox15.Text) + Decimal.Parse(TextBox16.Text), 2)

        ' Starts at zero and is passed to the detail helper along with the grid; PrintReport later
        ' reads that grid row by row.
        Dim total As Decimal = 0.0

        ''-----------------------------------Detail lst quarter------------------------------------
        Retrieve_RI_TX_17_Infomation(Me.C1FlexGrid1, total, StartDate, EndDate)

        ' Shows the total as it stands after the detail helper returns.
        TextBox20.Text = FormatNumber(total, 2)
    End Sub

    ''' <summary>
    ''' Printing uses only values already on the form; nothing is recalculated here.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Call PrintReport()
    End Sub

    Private Sub PrintReport()
        Dim fontPrintName As Font
        Dim fontPrintCode As Font
        fontPrintName = New Font("Arial", 9)
        fontPrintCode = New Font("Arial", 11, FontStyle.Bold)
        Dim fontCompanyData As Font
        fontCompanyData = New Font("Arial", 11)
        ' Clearing first stops a second print from drawing on top of the previous content.
        Me.C1PdfDocument1.Clear()

        '----------------------------------------------------------------------------
        'Set up base report file path and name
        Dim strFileName As String = ""
        Dim strTempFileName As String = ""
        ' The temporary PDF goes in a per-company folder, which is created if missing. The file
        ' name is fixed, so each print replaces the last one.
        strTempFileName = g_strDatabasePath & g_strMyCompanyID & "\Temp Report Storage\"
        strFileName = strTempFileName & "RI TX 17.pdf"
        If Not IO.Directory.Exists(strTempFileName) Then IO.Directory.CreateDirectory(strTempFileName)

        Dim xPosFirstColumn As Integer = 0
        Dim yPosFirstLine As Integer = 0
        ' These factors scale form pixel positions to PDF coordinates. A control at (400, 300)
        ' prints at (290, 210).
        Dim xMultiplyValue As Single = 0.725
        Dim yMultiplyValue As Single = 0.7

        Dim printRect As RectangleF = Me.C1PdfDocument1.PageRectangle
        Dim printFormat As StringFormat
        printFormat = New StringFormat
        Dim ImageBackground As Image = Nothing
        Try
            Dim bounds As Rectangle
            Dim pt As Point
            bounds = C1PictureBox1.Bounds

            pt = bounds.Location

            'If the form is shown at the location outside of the screen, print will help to scroll the form to the top left


            If pt.Y < 0 Then
                ' A negative Y on the picture box means the panel is scrolled down. Scrolling back
                ' to the origin removes that offset from the control locations read below.
                SplitContainer1.Panel1.AutoScrollPosition = New Point(0, 0)
            End If

            ' Only 2024 and 2025 have an image here; any other year leaves ImageBackground as
            ' Nothing when it is drawn. Any exception goes to the Catch block.
            Select Case g_Year
                Case 2024
                    ImageBackground = My.Resources.RI_TX17_24
                Case 2025
                    ImageBackground = My.Resources.RI_TX17_25
            End Select
            Me.C1PdfDocument1.DrawImage(ImageBackground, Me.C1PdfDocument1.PageRectangle)
            printFormat.LineAlignment = StringAlignment.Center
            printFormat.Alignment = StringAlignment.Near

            ' A 1000-wide, left-aligned box, vertically centred in 25 units, used for the text
            ' fields.
            printRect = New RectangleF(xPosFirstColumn, yPosFirstLine, 1000, 25)


            '1 - Name of Employer
            printRect.Y = yPosFirstLine + TextBox1.Location.Y * yMultiplyValue
            printRect.X = xPosFirstColumn + TextBox1.Location.X * xMultiplyValue

            Me.C1PdfDocument1.DrawString(TextBox1.Text, fontCompanyData, Brushes.Black, printRect, printFormat)

            '2 - Employer Identification Number
            printRect.X = xPosFirstColumn + TextBox2.Location.X * xMultiplyValue
            printRect.Y = yPosFirstLine + TextBox2.Location.Y * yMultiplyValue
            Me.C1PdfDocument1.DrawString(TextBox2.Text, fontCompanyData, Brushes.Black, printRect, printFormat)

            '3 - SUI Account Number
            printRect.Y = yPosFirstLine + TextBox3.Location.Y * yMultiplyValue
            ' Keeps the X from TextBox2, so this line and the address print in the same column
            ' whatever their own X.
            Me.C1PdfDocument1.DrawString(TextBox3.Text, fontCompanyData, Brushes.Black, printRect, printFormat)

            '4 - Address
            printRect.Y = yPosFirstLine + TextBox4.Location.Y * yMultiplyValue
            Me.C1PdfDocument1.DrawString(TextBox4.Text, fontCompanyData, Brushes.Black, printRect, printFormat)

            '5 - Rhode Island Taxpayer ID Number
            printRect.Y = yPosFirstLine + TextBox27.Location.Y * yMultiplyValue
            printRect.X = xPosFirstColumn + TextBox27.Location.X * xMultiplyValue
            Me.C1PdfDocument1.DrawString(TextBox27.Text, fontCompanyData, Brushes.Black, printRect, printFormat)

            '6 - Quarter of Calendar Year
            Select Case g_Quarter
                ' The offsets move the "X" into the form's check box. Quarter 4 shifts right by 1
                ' instead of 3.
                Case 1
                    printRect.Y = yPosFirstLine + Me.RadioButton1.Location.Y * yMultiplyValue - 5
                    printRect.X = xPosFirstColumn + Me.RadioButton1.Location.X * xMultiplyValue + 3
                    Me.C1PdfDocument1.DrawString("X", fontCompanyData, Brushes.Black, printRect, printFormat)
                Case 2
                    printRect.Y = yPosFirstLine + Me.RadioButton2.Location.Y * yMultiplyValue - 5
                    printRect.X = xPosFirstColumn + Me.RadioButton2.Location.X * xMultiplyValue + 3
                    Me.C1PdfDocument1.DrawString("X", fontCompanyData, Brushes.Black, printRect, printFormat)
                Case 3
                    printRect.Y = yPosFirstLine + Me.RadioButton3.Location.Y * yMultiplyValue - 5
                    printRect.X = xPosFirstColumn + Me.RadioButton3.Location.X * xMultiplyValue + 3

                    Me.C1PdfDocument1.DrawString("X", fontCompanyData, Brushes.Black, printRect, printFormat)
                Case 4
                    printRect.Y = yPosFirstLine + Me.RadioButton4.Location.Y * yMultiplyValue - 5
                    printRect.X = xPosFirstColumn + Me.RadioButton4.Location.X * xMultiplyValue + 1
                    Me.C1PdfDocument1.DrawString("X", fontCompanyData, Brushes.Black, printRect, printFormat)
            End Select

            ' Uses the Y left by the quarter mark and the smaller font. If the quarter is not 1 to
            ' 4, the Y is TextBox27's.
            printRect.X = xPosFirstColumn + Me.TextBox6.Location.X * xMultiplyValue
            Me.C1PdfDocument1.DrawString(TextBox6.Text, fontPrintName, Brushes.Black, printRect, printFormat)

            '8 - Number of Employees Subject to SUI
            printRect.X = xPosFirstColumn + Me.TextBox7.Location.X * xMultiplyValue
            printRect.Y = yPosFirstLine + Me.TextBox7.Location.Y * yMultiplyValue
            Me.C1PdfDocument1.DrawString(TextBox7.Text, fontCompanyData, Brushes.Black, printRect, printFormat)

            printRect.X = xPosFirstColumn + Me.TextBox8.Location.X * xMultiplyValue
            Me.C1PdfDocument1.DrawString(TextBox8.Text, fontCompanyData, Brushes.Black, printRect, printFormat)

            printRect.X = xPosFirstColumn + Me.TextBox9.Location.X * xMultiplyValue
            Me.C1PdfDocument1.DrawString(TextBox9.Text, fontCompanyData, Brushes.Black, printRect, printFormat)

            '9 - Employer SUI Rate
            printRect.Y = yPosFirstLine + Me.TextBox21.Location.Y * yMultiplyValue
            printRect.X = xPosFirstColumn + Me.TextBox21.Location.X * xMultiplyValue
            Me.C1PdfDocument1.DrawString(TextBox21.Text, fontPrintCode, Brushes.Black, printRect, printFormat)


            ' Amounts use a 100-wide, right-aligned box, so their digits line up on the box's
            ' right edge.
            printRect = New RectangleF(xPosFirstColumn, yPosFirstLine, 100, 25)
            printFormat.Alignment = StringAlignment.Far

            '10 - Total Subject and Excess Wages Subject to SUI this quarter
            printRect.X = xPosFirstColumn + Me.TextBox10.Location.X * xMultiplyValue
            printRect.Y = yPosFirstLine + Me.TextBox10.Location.Y * yMultiplyValue
            Me.C1PdfDocument1.DrawString(TextBox10.Text, fontCompanyData, Brushes.Black, printRect, printFormat)

            '11 - Subject Wages Paid for Current Quarter
            printRect.Y = yPosFirstLine + Me.TextBox11.Location.Y * yMultiplyValue
            ' Keeps TextBox10's X, so all wage amounts share one right edge.
            Me.C1PdfDocument1.DrawString(TextBox11.Text, fontCompanyData, Brushes.Black, printRect, printFormat)

            printRect.Y = yPosFirstLine + Me.TextBox19.Location.Y * yMultiplyValue
            Me.C1PdfDocument1.DrawString(TextBox19.Text, fontCompanyData, Brushes.Black, printRect, printFormat)

            '12 - Excess Wages due last quarter Previously paid
            printRect.Y = yPosFirstLine + Me.TextBox18.Location.Y * yMultiplyValue
            Me.C1PdfDocument1.DrawString(TextBox18.Text, fontCompanyData, Brushes.Black, printRect, printFormat)

            ' ----------------- Detail Q -----------------------------------------------

            '13,14,15. Current Quarter Tax Due
            printRect.X = xPosFirstColumn + Me.TextBox14.Location.X * xMultiplyValue
            ' Each tax line takes TextBox14's X and only changes Y, so all four tax amounts share
            ' one column.
            printRect.Y = yPosFirstLine + Me.TextBox14.Location.Y * yMultiplyValue
            Me.C1PdfDocument1.DrawString(TextBox14.Text, fontCompanyData, Brushes.Black, printRect, printFormat)

            printRect.Y = yPosFirstLine + Me.TextBox15.Location.Y * yMultiplyValue
            Me.C1PdfDocument1.DrawString(TextBox15.Text, fontCompanyData, Brushes.Black, printRect, printFormat)

            printRect.Y = yPosFirstLine + Me.TextBox16.Location.Y * yMultiplyValue
            Me.C1PdfDocument1.DrawString(TextBox16.Text, fontCompanyData, Brushes.Black, printRect, printFormat)

            printRect.Y = yPosFirstLine + Me.TextBox17.Location.Y * yMultiplyValue
            Me.C1PdfDocument1.DrawString(TextBox17.Text, fontCompanyData, Brushes.Black, printRect, printFormat)

            ''-----------------------------------Detail lst quarter------------------------------------
            '16. Total previous quarter tax
            printRect.X = xPosFirstColumn + Me.TextBox20.Location.X * xMultiplyValue
            ' The previous-quarter total comes from TextBox20, which holds the total set after the
            ' detail helper.
            printRect.Y = yPosFirstLine + Me.TextBox20.Location.Y * yMultiplyValue
            Me.C1PdfDocument1.DrawString(TextBox20.Text, fontCompanyData, Brushes.Black, printRect, printFormat)

            ''-----------------------------------------------------------------------------------------------
            Dim total As Decimal = 0.0
            ' Counts printed rows; each row is placed heightRow × numOfRows below TextBox22's Y.
            Dim numOfRows As Integer = 0
            ' Row spacing in PDF units. The third row (numOfRows = 2) prints 46 below the first.
            Dim heightRow As Integer = 23
            For i As Integer = 0 To C1FlexGrid1.Rows.Count - 1
                ' The box and alignment are reset on each pass because the right-aligned amount at
                ' the end of the previous pass changed them.
                printRect = New RectangleF(xPosFirstColumn, yPosFirstLine, 1000, 25)
                printFormat.LineAlignment = StringAlignment.Center
                printFormat.Alignment = StringAlignment.Near

                printRect.Y = yPosFirstLine + Me.TextBox22.Location.Y * yMultiplyValue + (heightRow * numOfRows)
                printRect.X = xPosFirstColumn + Me.TextBox22.Location.X * xMultiplyValue
                ' An empty SSN leaves the cell Nothing, which prints as empty text.
                Me.C1PdfDocument1.DrawString(Me.C1FlexGrid1.Item(i, 1) & "", fontCompanyData, Brushes.Black, printRect, printFormat)

                printRect.X = xPosFirstColumn + Me.TextBox26.Location.X * xMultiplyValue
                ' Unlike column 1, columns 2, 4 and 5 call ToString directly, so an empty cell
                ' there raises an exception that ends up in the Catch block.
                Me.C1PdfDocument1.DrawString(Me.C1FlexGrid1.Item(i, 2).ToString.ToUpper, fontCompanyData, Brushes.Black, printRect, printFormat)

                printRect.X = xPosFirstColumn + Me.TextBox24.Location.X * xMultiplyValue
                Me.C1PdfDocument1.DrawString(Me.C1FlexGrid1.Item(i, 4).ToString.ToUpper, fontCompanyData, Brushes.Black, printRect, printFormat)

                printRect.X = xPosFirstColumn + Me.TextBox25.Location.X * xMultiplyValue
                Me.C1PdfDocument1.DrawString(Me.C1FlexGrid1.Item(i, 5).ToString.ToUpper, fontCompanyData, Brushes.Black, printRect, printFormat)

                printRect = New RectangleF(xPosFirstColumn, yPosFirstLine, 100, 25)
                printFormat.Alignment = StringAlignment.Far
                printRect.Y = yPosFirstLine + Me.TextBox23.Location.Y * yMultiplyValue + (heightRow * numOfRows)
                printRect.X = xPosFirstColumn + Me.TextBox23.Location.X * xMultiplyValue
                ' Column 3 prints right-aligned at TextBox23's position, on the same row offset.
                Me.C1PdfDocument1.DrawString(Me.C1FlexGrid1.Item(i, 3).ToString, fontCompanyData, Brushes.Black, printRect, printFormat)

                'Add result
                total = total + Me.C1FlexGrid1.Item(i, 4)


                ' Moves the next detail row down by heightRow.
                numOfRows += 1


            Next

            '----------------------------------------------------------------------------
            Me.C1PdfDocument1.Save(strFileName)
            ' The PDF is saved and then opened. The Finally block deletes it, so the viewer has to
            ' finish with the file before this helper returns.
            StartAndWaitProcess(strFileName)
        Catch exc As Exception
            ' Any failure while drawing, saving or opening shows here, with the exception message.
            MsgBox("Can not print employee form. " & exc.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs on both success and failure: the temporary PDF is removed, then the image,
            ' format and fonts created above are disposed.
            If File.Exists(strFileName) Then
                My.Computer.FileSystem.DeleteFile(strFileName)
            End If
            If ImageBackground IsNot Nothing Then ImageBackground.Dispose()
            printFormat.Dispose()
            fontPrintName.Dispose()
            fontPrintCode.Dispose()
            fontCompanyData.Dispose()
        End Try
    End Sub


End Class
