' Supports a quarterly payroll tax form screen: it recomputes the form's derived amounts, fills
' daily and monthly wage figures from payroll data, and prints the form to PDF. Amount boxes
' accept only digits, control keys and periods, and are rounded to two decimals on Leave. Each
' Leave then calls Worksheet1_Calculation, which rewrites the dependent boxes and ends in
' ReCalculate_941. The text boxes hold every intermediate value, so results depend on the order in
' which boxes are written. GetWagesToTax copies arrays filled by GetTaxLiabilityForEmployee into
' the Month_ boxes and monthly totals, and ActPrint_Click draws every page into C1PdfDocument1,
' saves and opens the file, deletes it, frees m_PrintResources and may offer to build a filing
' file.
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports C1.C1Pdf
Imports C1.Win.C1Ribbon

Partial Class PR_941_21
    Inherits C1RibbonForm


#Region "Calculation"

    ''' <summary>
    ''' Recomputes the derived boxes in a fixed top-down order, and each line reads boxes that
    ''' earlier lines have just written, so moving a line changes the results. Every step parses
    ''' text with ToDecimal and writes it back through FormatNumber with two decimals. The method
    ''' ends by calling ReCalculate_941, so every amount-box Leave also reaches that routine.
    ''' </summary>
    Private Sub Worksheet1_Calculation()

        ' TextBox11 scaled by m_dblRate1 gives TextBox12, which the next line copies into
        ' TextBox211.
        TextBox12.Text = FormatNumber(ToDecimal(TextBox11.Text) * m_dblRate1, 2)
        TextBox211.Text = FormatNumber(ToDecimal(TextBox12.Text), 2)
        TextBox212.Text = FormatNumber(ToDecimal(TextBox14.Text), 2)
        TextBox213.Text = FormatNumber(ToDecimal(TextBox211.Text) + ToDecimal(TextBox212.Text), 2)
        ' Half of the sum in TextBox213: a total of 1,000.00 gives 500.00. CDbl switches to Double
        ' for this multiplication before the result is formatted.
        TextBox214.Text = FormatNumber(CDbl(ToDecimal(TextBox213.Text)) * 0.5, 2)
        TextBox246.Text = FormatNumber(ToDecimal(TextBox214.Text) - ToDecimal(TextBox245.Text), 2)

        '11 Total adjustment

        TextBox248.Text = FormatNumber(ToDecimal(TextBox246.Text) + ToDecimal(TextBox247.Text), 2)

        '15 Total deposits

        TextBox217.Text = FormatNumber(ToDecimal(TextBox215.Text) + ToDecimal(TextBox216.Text) + ToDecimal(TextBox249.Text), 2)

        '17 Total taxes after adjustments (11 – 16)

        TextBox218.Text = FormatNumber(ToDecimal(TextBox248.Text) - ToDecimal(TextBox217.Text), 2)

        '22 Total deposits and refundable credits

        TextBox188.Text = FormatNumber(ToDecimal(TextBox215.Text), 2)
        TextBox208.Text = FormatNumber(ToDecimal(TextBox216.Text), 2)

        If RadioButton15.Checked = True Then

            For I As Integer = 9 To 23
                Worksheet_1(I).fFormula = ""
            Next

            TextBox243.Text = ""
            TextBox244.Text = ""
            TextBox249.Text = ""
        Else

            TextBox221.Text = FormatNumber(ToDecimal(TextBox219.Text) + ToDecimal(TextBox220.Text), 2)    'result
            TextBox223.Text = FormatNumber(CDbl(ToDecimal(TextBox221.Text)) * 0.0145, 2)
            TextBox224.Text = FormatNumber(ToDecimal(TextBox221.Text) + ToDecimal(TextBox222.Text) + ToDecimal(TextBox223.Text) + ToDecimal(TextBox243.Text), 2)
            TextBox227.Text = FormatNumber(ToDecimal(TextBox225.Text) + ToDecimal(TextBox226.Text), 2)
            TextBox229.Text = FormatNumber(CDbl(ToDecimal(TextBox227.Text)) * 0.0145, 2)
            TextBox230.Text = FormatNumber(ToDecimal(TextBox227.Text) + ToDecimal(TextBox228.Text) + ToDecimal(TextBox229.Text) + ToDecimal(TextBox244.Text), 2)
            TextBox231.Text = FormatNumber(ToDecimal(TextBox224.Text) + ToDecimal(TextBox230.Text), 2)

            '27 Current quarter’s adjustments

            TextBox232.Text = IIf(ToDecimal(TextBox231.Text) > ToDecimal(TextBox218.Text), FormatNumber(ToDecimal(TextBox218.Text), 2), FormatNumber(ToDecimal(TextBox231.Text), 2))
            TextBox233.Text = FormatNumber(ToDecimal(TextBox231.Text) - ToDecimal(TextBox232.Text), 2)


        End If

        TextBox189.Text = FormatNumber(ToDecimal(TextBox219.Text), 2)
        TextBox190.Text = FormatNumber(ToDecimal(TextBox225.Text), 2)


        TextBox204.Text = FormatNumber(ToDecimal(TextBox222.Text), 2)
        TextBox205.Text = FormatNumber(ToDecimal(TextBox228.Text), 2)
        TextBox193.Text = FormatNumber(ToDecimal(TextBox232.Text), 2)
        TextBox198.Text = FormatNumber(ToDecimal(TextBox233.Text), 2)


        ' RadioButton14 does the same for the second block: when checked, it empties fFormula from
        ' item 24 to the third-last item of Worksheet_1 and leaves boxes 236 to 242 untouched.
        If RadioButton14.Checked = True Then
            For I As Integer = 24 To Worksheet_1.Count - 3
                Worksheet_1(I).fFormula = ""
            Next

        Else
            TextBox236.Text = FormatNumber(ToDecimal(TextBox234.Text) + ToDecimal(TextBox235.Text), 2)    'result
            ' 70 percent of TextBox236: 1,000.00 gives 700.00.
            TextBox237.Text = FormatNumber(CDbl(ToDecimal(TextBox236.Text)) * 0.7, 2)

            TextBox238.Text = FormatNumber(ToDecimal(TextBox218.Text), 2)
            TextBox239.Text = FormatNumber(ToDecimal(TextBox232.Text), 2)
            TextBox240.Text = FormatNumber(ToDecimal(TextBox238.Text) - ToDecimal(TextBox239.Text), 2)


            TextBox241.Text = IIf(ToDecimal(TextBox237.Text) > ToDecimal(TextBox240.Text), TextBox240.Text, TextBox237.Text)

            TextBox242.Text = FormatNumber(ToDecimal(TextBox237.Text) - ToDecimal(TextBox241.Text), 2)


        End If

        ' These copy lines run whichever radio buttons are checked.
        TextBox206.Text = FormatNumber(ToDecimal(TextBox234.Text), 2)
        TextBox207.Text = FormatNumber(ToDecimal(TextBox235.Text), 2)
        TextBox194.Text = FormatNumber(ToDecimal(TextBox241.Text), 2)
        TextBox199.Text = FormatNumber(ToDecimal(TextBox242.Text), 2)

        ReCalculate_941()

    End Sub

#End Region

#Region "Get value from PR"

    ''' <summary>
    ''' The five arrays span indexes 0 to 4 by 0 to 32. The loops below read them by month of the
    ''' quarter (1 to 3) and day of the month (1 to 31).
    ''' </summary>
    Private Sub GetWagesToTax(ByVal datQuarterFirstDay As Date, ByVal datQuarterLastDay As Date)
        Dim datSSLimitStartDate As Date, _
            curLimitTaxableWagesAmount As Decimal, _
            arEmployeesWages(,) As Decimal, _
            arFederalTaxWithheld(,) As Decimal, _
            arMedicareAdditionalTaxAmount(,) As Decimal
        Dim arMedicareAddWithheldBySSPayback(,) As Decimal  'Update Change 09/30/2013
        Dim arMedicareEmployerTax(,) As Decimal 'Update Change 09/30/2013

        Dim curMonth1TaxableSocialSecurityWages As Decimal = 0, _
        curMonth1FederalIncomeTaxWithheld As Decimal = 0, _
        curMonth1MedicareAddTaxAmount As Decimal = 0, _
        curMonth1TipsAmount As Decimal = 0, _
        curMonth2TaxableSocialSecurityWages As Decimal = 0, _
        curMonth2FederalIncomeTaxWithheld As Decimal = 0, _
        curMonth2MedicareAddTaxAmount As Decimal = 0, _
        curMonth2TipsAmount As Decimal = 0, _
        curMonth3TaxableSocialSecurityWages As Decimal = 0, _
        curMonth3FederalIncomeTaxWithheld As Decimal = 0, _
        curMonth3MedicareAddTaxAmount As Decimal = 0, _
        curMonth3TipsAmount As Decimal = 0

        Try

            datSSLimitStartDate = New Date(datQuarterFirstDay.Year, 1, 1)
            ' The limit is fetched for January 1 of the quarter's year.
            curLimitTaxableWagesAmount = GetEmployerSocialSecurityTaxLimit(datSSLimitStartDate.Year)
            ReDim arEmployeesWages(4, 32)
            ReDim arFederalTaxWithheld(4, 32)
            ReDim arMedicareAdditionalTaxAmount(4, 32)
            ReDim arMedicareAddWithheldBySSPayback(4, 32)   'Update Change 09/30/2013

            ReDim arMedicareEmployerTax(4, 32)  'Update Change 09/30/2013


            ' Arrays are reference types, so whatever GetTaxLiabilityForEmployee writes into their
            ' elements is what the loops below read.
            GetTaxLiabilityForEmployee(datQuarterFirstDay, datQuarterLastDay, arEmployeesWages, arFederalTaxWithheld, arMedicareAdditionalTaxAmount, arMedicareAddWithheldBySSPayback, arMedicareEmployerTax, 0, False)

            Dim curSSContributionTotalAmount As Decimal = 0
            Dim curMedicareContributionTotalAmount As Decimal = 0
            Dim curFederalIncomeTaxWithheldTotalAmount As Decimal = 0
            Dim curTipsTotalAmount As Decimal = 0

            'THE CODE BELOW EXECUTES FOR EACH MONTH OR AS 'i' HAS 
            'A NUMBER BETWEEN 1 AND 3.  3 MONTHS IN A QUARTER!

            'THE CODE BELOW EXECUTES FOR EACH PAY PERIOD IN A MONTH OR AS 'j' HAS 
            'A NUMBER BETWEEN 1 AND 31!  POSSIBLE 31 PAY PERIODS IN A MONTH!

            Dim curSSWages As Decimal = 0
            Dim curFFITW As Decimal = 0, curMedicareWages As Decimal = 0, curMedicareAddWages As Decimal = 0
            Dim curTipsAmount As Decimal = 0
            Dim datPayRollDate As Date
            Dim strPayRollDate As String

            For I As Integer = 1 To 3
                For J As Integer = 1 To 31
                    ' A day is skipped unless its wages, federal tax withheld or additional
                    ' Medicare amount is non-zero, so days without payroll leave their Month_
                    ' boxes unchanged.
                    If arEmployeesWages(I, J) <> 0 Or arFederalTaxWithheld(I, J) <> 0 Or arMedicareAdditionalTaxAmount(I, J) <> 0 Then

                        curSSContributionTotalAmount = 0
                        curMedicareContributionTotalAmount = 0
                        curFederalIncomeTaxWithheldTotalAmount = 0
                        curTipsTotalAmount = 0

                        ' Wages are scaled by m_dblRate3 and m_dblRate4 separately and the two are
                        ' added; each product passes through CStr and Val to come back as a
                        ' number.
                        curSSWages = CDbl(Val(Format(CStr(arEmployeesWages(I, J) * m_dblRate3))) + Val(Format(CStr(arEmployeesWages(I, J) * m_dblRate4))))
                        curMedicareWages = CDbl(Val(Format(CStr(arEmployeesWages(I, J) * m_dblRate4))))
                        curMedicareAddWages = CDbl(Val(Format(CStr(arEmployeesWages(I, J) * m_dblRate5))))

                        curFFITW = CDbl(Val(Format(CStr(arFederalTaxWithheld(I, J) * m_dblRate3))))


                        ' Builds the date as month/day/year text read with the invariant culture.
                        ' In quarter 2 with I = 1 and J = 15, the month is (2-1)*3+1 = 4, giving
                        ' 4/15 of g_Year. A day that does not exist in that month makes Date.Parse
                        ' throw, and the Catch below reports it.
                        datPayRollDate = Date.Parse((((Utility.g_Quarter - 1) * 3) + I).ToString + "/" + J.ToString + "/" + Utility.g_Year.ToString, System.Globalization.CultureInfo.InvariantCulture)
                        ' The rate-5 result computed above is replaced by the federal deduction
                        ' amount for this single date, and that amount is what joins the month's
                        ' total.
                        curMedicareAddWages = GetFederalDeductionAmount(datPayRollDate, datPayRollDate, PR_DeductionDefault._FederalWT, PR_EmployeeType._941)

                        ' A day's displayed value and its month's running total both use
                        ' curSSWages plus that deduction amount.
                        Select Case I
                            Case 1
                                curMonth1TaxableSocialSecurityWages = curMonth1TaxableSocialSecurityWages + curSSWages + curMedicareAddWages
                                Month_1(J).Text = Format(curSSWages + curMedicareAddWages, "0.00")
                            Case 2
                                curMonth2TaxableSocialSecurityWages = curMonth2TaxableSocialSecurityWages + curSSWages + curMedicareAddWages
                                Month_2(J).Text = Format(curSSWages + curMedicareAddWages, "0.00")
                            Case 3
                                curMonth3TaxableSocialSecurityWages = curMonth3TaxableSocialSecurityWages + curSSWages + curMedicareAddWages
                                Month_3(J).Text = Format(curSSWages + curMedicareAddWages, "0.00")
                        End Select

                    End If
                Next
            Next

            ' A month with a zero total shows an empty box, while TextBox152 always shows the
            ' three-month sum, 0.00 included.
            TextBox87.Text = IIf(curMonth1TaxableSocialSecurityWages <> 0, Format(curMonth1TaxableSocialSecurityWages, "0.00"), "")
            TextBox119.Text = IIf(curMonth2TaxableSocialSecurityWages <> 0, Format(curMonth2TaxableSocialSecurityWages, "0.00"), "")
            TextBox151.Text = IIf(curMonth3TaxableSocialSecurityWages <> 0, Format(curMonth3TaxableSocialSecurityWages, "0.00"), "")
            TextBox152.Text = Format(curMonth1TaxableSocialSecurityWages + curMonth2TaxableSocialSecurityWages + curMonth3TaxableSocialSecurityWages, "0.00")

        Catch ex As Exception
            ' An exception ends the loops early; boxes already filled stay as they are, and the
            ' total lines above are not reached.
            MsgBox(g_MSGText & ex.Message, MsgBoxStyle.Exclamation)
        Finally

            arEmployeesWages = Nothing
            arFederalTaxWithheld = Nothing
            arMedicareAdditionalTaxAmount = Nothing
            arMedicareAddWithheldBySSPayback = Nothing 'Update Change 09/30/2013
            arMedicareEmployerTax = Nothing 'Update Change 09/30/2013


        End Try


    End Sub

#End Region

#Region "Handler Text Box"

    ''' <summary>
    ''' Lets through only digit characters, control keys such as Backspace, and the period; any
    ''' other key is marked handled and never reaches the box. More than one period can still be
    ''' typed, and the Leave handler below resolves that.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox24.KeyPress, TextBox23.KeyPress, TextBox22.KeyPress, TextBox20.KeyPress, TextBox201.KeyPress, TextBox198.KeyPress, TextBox196.KeyPress, TextBox237.KeyPress, TextBox236.KeyPress, TextBox235.KeyPress, TextBox234.KeyPress, TextBox228.KeyPress, TextBox226.KeyPress, TextBox222.KeyPress, TextBox220.KeyPress, TextBox216.KeyPress, TextBox215.KeyPress, TextBox247.KeyPress, TextBox245.KeyPress
        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "." Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TextaAmountBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox24.Leave, TextBox23.Leave, TextBox22.Leave, TextBox20.Leave, TextBox201.Leave, TextBox198.Leave, TextBox196.Leave, TextBox237.Leave, TextBox236.Leave, TextBox235.Leave, TextBox234.Leave, TextBox228.Leave, TextBox226.Leave, TextBox222.Leave, TextBox220.Leave, TextBox216.Leave, TextBox215.Leave, TextBox247.Leave, TextBox245.Leave

        Try
            ' CDec parses with the current culture and fails on empty or malformed text, which the
            ' Catch turns into an empty box. Decimal.Round rounds half to even by default, so
            ' 12.345 becomes 12.34 and 12.355 becomes 12.36.
            Dim ciTextbox As Decimal = CDec(sender.Text)
            sender.Text = Decimal.Round(ciTextbox, 2).ToString("0.00")

        Catch ex As Exception
            sender.Text = ""
        Finally
            ' Finally runs on both paths, so leaving any of these boxes, even with invalid text,
            ' recalculates the whole worksheet.
            Worksheet1_Calculation()
        End Try
    End Sub


    ''' <summary>
    ''' Enter in TextBox196 is turned into a Tab keystroke, which moves focus to the next control in
    ''' tab order.
    ''' </summary>
    Private Sub PR_941_20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox196.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
        End If
    End Sub

#End Region

#Region "Print REPORT941"

    ''' <summary>
    ''' C1PdfDocument1 is cleared first so pages from an earlier print are not carried over. Pages
    ''' are added in call order: the worksheet, pages 1 to 3, then Schedule B when the combo's
    ''' second entry is selected, and the voucher when TextBox153 reads more than 1.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        C1PdfDocument1.Clear()
        Dim strFileOutputPath As String
        Dim blnCheckCustomerType As Boolean
        Dim blnPrinted As Boolean = False
        ' The path is plain concatenation, so g_strDatabasePath must already end with a separator.
        ' Each company gets one fixed file name, reused on every print.
        strFileOutputPath = g_strDatabasePath & g_strMyCompanyID & "941form.pdf"
        ' Mid is one-based, so this reads the 13th character of g_strCustomerModules; only "1"
        ' enables the filing prompt.
        blnCheckCustomerType = IIf(Mid(g_strCustomerModules, 13, 1) = "1", True, False)

        Try
            PrintWorksheet_1()
            PrintPage_1()
            PrintPage_2()
            PrintPage_3()
            If ComboBox1.SelectedIndex = 1 Then
                PrintPage_ScheduleB()
            End If
            If Val(TextBox153.Text) > 1 Then
                PrintPage_Voucher()
            End If

            C1PdfDocument1.Save(strFileOutputPath)
            ' The flag is set only after Save returns, so a failure while drawing or saving skips
            ' the prompt in Finally.
            blnPrinted = True
            StartAndWaitProcess(strFileOutputPath)

        Catch ex As Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally

            ' The PDF exists only while StartAndWaitProcess runs; it is deleted afterwards, and
            ' also when an error left a file behind.
            If IO.File.Exists(strFileOutputPath) Then
                My.Computer.FileSystem.DeleteFile(strFileOutputPath)
            End If
            C1PdfDocument1.Clear()
            DisposePrintResources(m_PrintResources)
            ' The filing prompt appears only when the report was saved.
            If blnCheckCustomerType = True AndAlso blnPrinted Then
                Using objFlag As New ErrorForm
                objFlag.g_blnFlagYes = True
                objFlag.g_strTextMSG = "Do you want to create a file to send to the IRS?"
                If objFlag.ShowDialog = DialogResult.Yes Then
                    ' The filing file is built for the global g_Year and g_Quarter.
                    Create941InformationFile(g_Year, g_Quarter)
                End If
                End Using
            End If
        End Try
    End Sub

    ' The images, fonts and formats the pages draw with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)

#End Region

End Class
