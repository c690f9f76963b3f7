' Fills an annual federal employer tax form for g_Year from company, preparer and payroll data,
' lets the user edit one amount, and prints the pages to a PDF. Load must build Months and the two
' character-box arrays before RetrieveGeneralInfomation and Calculate944 write into them.
' Calculate944 fills the wage and tax lines. When the total reaches m_dblMaxLine_5 it also calls
' GetTaxLiability for a month-by-month breakdown, then ends in ReCalculate_944. ReCalculate_944
' derives the balance due or the overpayment and runs again whenever TextBox70 loses focus.
' ActPrint_Click draws the pages into C1PdfDocument1, saves and opens the file, then deletes it
' and frees the print resources.
Imports VB = Microsoft.VisualBasic

Partial Class PR_944_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub PR_944_25_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.VisualStyle = Utility.g_ProgramVisualStyle
        Dim TempYear As Integer
        TempYear = g_Year
        ' Only 2025 has form images here; for any other year the picture boxes keep whatever they
        ' were designed with.
        Select Case TempYear
            Case 2025
                C1PictureBox1.BackgroundImage = My.Resources._25_f944_1
                C1PictureBox2.BackgroundImage = My.Resources._25_f944_2
                C1PictureBox4.BackgroundImage = My.Resources._25_f944_v
        End Select
        ' Must come before Calculate944, because GetTaxLiability writes each month's total through
        ' Months.
        GetMounthCollections()
        ' Both arrays must exist before RetrieveGeneralInfomation, which writes one character into
        ' each box.
        Me.myTextBoxArray1 = New TextBox() {Me.TextBox1, Me.TextBox8, Me.TextBox20, Me.TextBox23, Me.TextBox24, Me.TextBox53, Me.TextBox54, Me.TextBox55, Me.TextBox56}
        Me.myTextBoxArray4 = New TextBox() {Me.TextBox38, Me.TextBox31, Me.TextBox32, Me.TextBox33, Me.TextBox34}

        RetrieveGeneralInfomation()
        Calculate944()
    End Sub

    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    Private Sub RetrieveGeneralInfomation()

        Dim strEINNumbers As String = String.Empty
        Dim I As Integer, intJ As Integer
        Dim arrBuffer As Hashtable
        Dim arrPreparer As Hashtable

        Try
            'Get Company Info
            arrBuffer = New Hashtable
            Call RetrieveCompanyInfomation(arrBuffer)
            ' Key 0 of the company table holds the EIN, which is also copied whole into TextBox30
            ' and TextBox160 below.
            strEINNumbers = CStr(arrBuffer(0))
            ' After dashes are removed, each EIN character goes into its own box. There are nine
            ' boxes; characters beyond the ninth are not shown.
            If Len(strEINNumbers) Then
                ' Len returns a nonzero count, so this is a non-empty test done before trimming.
                ' For example, "12-3456789" becomes "123456789" and fills all nine boxes, while
                ' "12-34567890" has ten characters and the last one is dropped.
                strEINNumbers = Trim(strEINNumbers)
                strEINNumbers = Replace(strEINNumbers, "-", "")
                For I = 0 To Math.Min(strEINNumbers.Length, myTextBoxArray1.Length) - 1
                    myTextBoxArray1(I).Text = strEINNumbers.Chars(I).ToString
                Next
            End If

            TextBox2.Text = CStr(arrBuffer(1))
            TextBox3.Text = CStr(arrBuffer(2))
            TextBox4.Text = CStr(arrBuffer(3))
            TextBox5.Text = CStr(arrBuffer(5))
            TextBox6.Text = CStr(arrBuffer(6))
            TextBox7.Text = CStr(arrBuffer(7))

            ' The same company values are written again into a second group of boxes, each read
            ' from the same hashtable key as its first copy.
            TextBox29.Text = CStr(arrBuffer(1))
            TextBox30.Text = CStr(arrBuffer(0))
            TextBox160.Text = CStr(arrBuffer(0))
            TextBox159.Text = CStr(arrBuffer(1))
            TextBox158.Text = CStr(arrBuffer(2))
            TextBox157.Text = CStr(arrBuffer(3))
            TextBox156.Text = CStr(arrBuffer(5))
            TextBox155.Text = CStr(arrBuffer(6))
            TextBox154.Text = CStr(arrBuffer(7))

            'Get Preparer Information
            arrPreparer = New Hashtable
            Call RetrievePreparerInformation(arrPreparer)
            TextBox36.Text = CStr(arrPreparer(17))
            TextBox37.Text = CStr(arrPreparer(18))
            ' The variable is reused for the preparer ID at key 19.
            strEINNumbers = CStr(arrPreparer(19))
            strEINNumbers = Trim(strEINNumbers)
            ' Each preparer ID character goes into one of five boxes. An empty ID fills none; a
            ' longer one goes whole into the first box.
            If strEINNumbers.Length > 5 Then
                ' For example, "ABC123" (six characters) lands whole in TextBox38, while "P1234"
                ' puts one character in each of the five boxes.
                myTextBoxArray4(0).Text = strEINNumbers
            Else
                For intJ = 0 To strEINNumbers.Length - 1
                    myTextBoxArray4(intJ).Text = strEINNumbers.Chars(intJ).ToString
                Next
            End If

            ' A global setup flag decides where the three signer boxes come from: company keys 12
            ' to 14, or preparer keys 20 to 22.
            If g_blnDefaultUseCompanyPreparerInformationForSigner_Setup Then

                TextBox39.Text = CStr(arrBuffer(12))
                TextBox40.Text = CStr(arrBuffer(13))
                TextBox41.Text = CStr(arrBuffer(14))
            Else

                TextBox39.Text = CStr(arrPreparer(20))
                TextBox40.Text = CStr(arrPreparer(21))
                TextBox41.Text = CStr(arrPreparer(22))
            End If

            TextBox43.Text = CStr(arrPreparer(0))
            TextBox44.Text = CStr(arrPreparer(2))
            TextBox45.Text = CStr(arrPreparer(3))
            TextBox46.Text = CStr(arrPreparer(5))
            TextBox47.Text = CStr(arrPreparer(23))
            TextBox48.Text = CStr(arrPreparer(24))
            TextBox49.Text = CStr(arrPreparer(7))
            TextBox52.Text = CStr(arrPreparer(6))

        Catch Err As Exception
            ' An exception stops the filling partway, so boxes set before the failure keep their
            ' new text and later ones keep their old text.
            MsgBox("Error Retrieve General Information." & SPACE_3 & Err.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

    Private Sub Calculate944()

        Dim datFirstDay As DateTime
        Dim datLastDay As DateTime
        Dim hstableAmount As Hashtable
        Dim curWHPaid As Decimal = Decimal.Zero


        ' Every payroll query in this method covers the whole calendar year.
        datFirstDay = New DateTime(g_Year, 1, 1)
        datLastDay = New DateTime(g_Year, 12, 31)

        hstableAmount = New Hashtable
        ' GetSubjectWagesOfChecks fills hstableAmount by key, and keys 0, 1, 3, 5 and 6 are read
        ' below.
        GetSubjectWagesOfChecks(datFirstDay, datLastDay, hstableAmount, PR_EmployeeType._941)
        TextBox9.Text = FormatNumber(hstableAmount(0), 2)
        TextBox10.Text = FormatNumber(GetFederalDeductionAmount(datFirstDay, datLastDay, PR_DeductionDefault._FederalWT, PR_EmployeeType._941), 2) 'federal W/H
        TextBox11.Text = FormatNumber(hstableAmount(1), 2)
        TextBox13.Text = FormatNumber(hstableAmount(3), 2)
        TextBox15.Text = FormatNumber(hstableAmount(5), 2)
        TextBox17.Text = FormatNumber(hstableAmount(6), 2)

        ' Each tax is computed from the formatted wage text, so the wage is already rounded to
        ' cents before the rate is applied, and the product is rounded to cents again.
        TextBox12.Text = FormatNumber(Decimal.Parse(TextBox11.Text) * g_dblRateSS, 2)
        TextBox14.Text = FormatNumber(Decimal.Parse(TextBox13.Text) * g_dblRateSS, 2)
        TextBox16.Text = FormatNumber(Decimal.Parse(TextBox15.Text) * g_dblRateMed, 2)
        TextBox18.Text = FormatNumber(Decimal.Parse(TextBox17.Text) * g_dblRateAddHiMed, 2)

        TextBox19.Text = FormatNumber(Decimal.Parse(TextBox12.Text) + Decimal.Parse(TextBox14.Text) + Decimal.Parse(TextBox16.Text) + Decimal.Parse(TextBox18.Text), 2)
        ' The checkbox is set only when the combined tax lines total exactly zero.
        CheckBox1.Checked = IIf(Decimal.Parse(TextBox19.Text) = 0, True, False)

        TextBox21.Text = FormatNumber(Decimal.Parse(TextBox10.Text) + Decimal.Parse(TextBox19.Text), 2)
        ' TextBox71 holds this total only long enough for the threshold test; ReCalculate_944
        ' later overwrites it with TextBox25 minus TextBox70.
        TextBox71.Text = TextBox21.Text
        ' Neither checkbox is cleared here, so this method only ever sets one of them.
        If Decimal.Parse(TextBox71.Text) < m_dblMaxLine_5 Then
            CheckBox4.Checked = True
        Else
            CheckBox5.Checked = True
            Call GetTaxLiability(datFirstDay, datLastDay)
            ' An empty TextBox69, or a total equal to the liability, leaves TextBox22 alone.
            ' Otherwise the gap goes into TextBox22, which ReCalculate_944 adds into TextBox25.
            ' For example, a liability of 10,000.00 against a total of 9,999.98 gives 0.02.
            If TextBox69.Text = "" OrElse Decimal.Parse(TextBox69.Text) = Decimal.Parse(TextBox71.Text) Then
            Else
                TextBox22.Text = FormatNumber(Decimal.Parse(TextBox69.Text) - Decimal.Parse(TextBox21.Text), 2)
            End If
        End If

        ' The federal tax deposits paid in the year are compared against TextBox71 in
        ' ReCalculate_944.
        curWHPaid = GetTaxesDepositPaid(g_Year, datFirstDay, datLastDay, PR_Subject._FWT, "", 0)
        TextBox89.Text = FormatNumber(curWHPaid, 2)

        ' Runs last so that the derived lines include the TextBox22 adjustment and the TextBox89
        ' deposits.
        Call ReCalculate_944()
    End Sub
    Private Sub GetTaxLiability(ByVal datFirstDay As Date, ByVal datLastDay As Date)
        ' The arrays have bounds 0 to 13 and 0 to 32, but the loops below use only months 1 to 12
        ' and days 1 to 31, as filled by GetTaxLiabilityForEmployee.
        Dim curFWT(13, 32) As Decimal
        Dim curFWTOT(13, 32) As Decimal
        Dim curEICarned(13, 32) As Decimal
        Dim curSocialTax(13, 32) As Decimal
        Dim curMedicareTax(13, 32) As Decimal

        Dim curMonthTax As Decimal
        Dim curIncomeTax As Decimal
        Dim curFederalWT As Decimal
        Dim curTotalTax As Decimal

        Dim datBuffer As Date
        Dim intMonth As Integer
        Dim intDay As Integer

        Try
            Call GetTaxLiabilityForEmployee(datFirstDay,
                                               datLastDay,
                                               curFWT,
                                               curFWTOT,
                                               curEICarned,
                                               curSocialTax,
                                               curMedicareTax,
                                               0,
                                               True)


            curIncomeTax = Decimal.Zero
            curMonthTax = Decimal.Zero
            curTotalTax = Decimal.Zero
            curFederalWT = Decimal.Zero

            For intMonth = 1 To 12
                curMonthTax = Decimal.Zero
                For intDay = 1 To 31
                    If curFWT(intMonth, intDay) <> 0 Or curFWTOT(intMonth, intDay) <> 0 Or
                        curEICarned(intMonth, intDay) <> 0 Or curSocialTax(intMonth, intDay) <> 0 Or
                        curMedicareTax(intMonth, intDay) <> Decimal.Zero Then
                        ' Each term is rounded to cents before it is added, with midpoints rounded
                        ' away from zero. So two terms of 0.005 give 0.01 + 0.01 = 0.02, where
                        ' rounding their sum would give 0.01.
                        curIncomeTax = Math.Round(curFWT(intMonth, intDay) * m_dblRate4, 2, MidpointRounding.AwayFromZero) + Math.Round(curEICarned(intMonth, intDay) * m_dblRate4, 2, MidpointRounding.AwayFromZero) + Math.Round(curFWTOT(intMonth, intDay) * m_dblRate5, 2, MidpointRounding.AwayFromZero) + Math.Round(curSocialTax(intMonth, intDay) * m_dblRate5, 2, MidpointRounding.AwayFromZero) + Math.Round(curMedicareTax(intMonth, intDay) * m_dblRate3, 2, MidpointRounding.AwayFromZero)
                        ' Days with all-zero amounts are skipped, so no date is built for them.
                        datBuffer = New Date(g_Year, intMonth, intDay)
                        ' The federal withholding for that single day is added on top of the
                        ' rate-based amounts.
                        curFederalWT = GetFederalDeductionAmount(datBuffer, datBuffer, PR_DeductionDefault._FederalWT, PR_EmployeeType._941)
                        ' The day's total passes through FormatNumber and back to a number, so
                        ' each day adds an amount already rounded to two places.
                        curMonthTax += CType(FormatNumber(curIncomeTax + curFederalWT, 2), Double)
                    End If
                Next
                ' The month number is used directly as the index into Months.
                Months(intMonth).Text = FormatNumber(curMonthTax, 2)
                curTotalTax += FormatNumber(curMonthTax, 2)
            Next

            ' Calculate944 reads this year total to decide whether an adjustment goes into
            ' TextBox22.
            TextBox69.Text = FormatNumber(curTotalTax, 2)

        Catch Err As Exception
            ' After a failure, months not yet reached keep their old text and TextBox69 is not
            ' written.
            MsgBox("Error Retrieve Tax Liability." & SPACE_3 & Err.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    ''' <summary>
    ''' The month boxes are added in calendar order, because GetTaxLiability finds them by month
    ''' number.
    ''' </summary>
    Private Sub GetMounthCollections()

        Months.Add(TextBox57)
        Months.Add(TextBox58)
        Months.Add(TextBox59)
        Months.Add(TextBox60)
        Months.Add(TextBox61)
        Months.Add(TextBox62)
        Months.Add(TextBox63)
        Months.Add(TextBox64)
        Months.Add(TextBox65)
        Months.Add(TextBox66)
        Months.Add(TextBox67)
        Months.Add(TextBox68)

    End Sub
    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
       TextBox70.KeyPress
        'amount
        Select Case True
            ' Only digits, control keys such as Backspace, and the decimal point get through. Text
            ' that arrives another way is checked by the Leave handler.
            Case Char.IsNumber(e.KeyChar), Char.IsControl(e.KeyChar), e.KeyChar = "."
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
TextBox70.Leave
        Dim curAmount As Decimal

        Try
            ' sender is typed Object, so Text is resolved at run time. Decimal.Round rounds
            ' midpoints to even, so "12.345" becomes "12.34", and text CDec cannot read, such as
            ' "1.2.3", is cleared.
            curAmount = CDec(sender.Text)
            sender.Text = Decimal.Round(curAmount, 2).ToString("#0.00")
        Catch ex As Exception
            sender.Text = ""
        Finally
            ' Recalculation runs whether the entry was valid or was cleared.
            Call ReCalculate_944()
        End Try
    End Sub
    Private Sub ReCalculate_944()
        ' All totals are rebuilt from the current box text so that an edit to TextBox70 reaches
        ' every dependent line.
        TextBox19.Text = FormatNumber(ToDecimal(TextBox12.Text) + ToDecimal(TextBox14.Text) + ToDecimal(TextBox16.Text) + ToDecimal(TextBox18.Text), 2)
        TextBox21.Text = FormatNumber(ToDecimal(TextBox10.Text) + ToDecimal(TextBox19.Text), 2)

        ' Adds the TextBox22 adjustment that Calculate944 may have set.
        TextBox25.Text = FormatNumber(ToDecimal(TextBox21.Text) + ToDecimal(TextBox22.Text), 2)
        TextBox71.Text = FormatNumber(ToDecimal(TextBox25.Text) - ToDecimal(TextBox70.Text), 2)

        ' For example, 5,000.00 owed against 4,200.00 deposited gives 800.00 due, and the
        ' overpayment options are cleared and locked. When the two are equal, the overpayment
        ' branch runs and shows 0.00.
        If ToDecimal(TextBox71.Text) > ToDecimal(TextBox89.Text) Then
            TextBox27.Text = FormatNumber(ToDecimal(TextBox71.Text) - ToDecimal(TextBox89.Text), 2)
            TextBox153.Text = TextBox27.Text
            TextBox28.Text = ""
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox2.Enabled = False
            CheckBox3.Enabled = False
        Else
            TextBox28.Text = FormatNumber(ToDecimal(TextBox89.Text) - ToDecimal(TextBox71.Text), 2)
            TextBox27.Text = ""
            ' "0.0" makes the test in ActPrint_Click fail, so no voucher page is printed.
            TextBox153.Text = "0.0"
            CheckBox3.Checked = True
            CheckBox2.Enabled = True
            CheckBox3.Enabled = True
        End If
    End Sub

    Private Sub PR_941_25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Pressing Enter moves focus on as Tab would.
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Dim pdfPath944 As String, pdfPath As String
        ' Clears anything left in the document from an earlier print.
        C1PdfDocument1.Clear()

        ' A positive overpayment with neither option chosen defaults to CheckBox3.
        If ToDecimal(TextBox28.Text) > 0 And Not CheckBox2.Checked And Not CheckBox3.Checked Then CheckBox3.Checked = True

        ' The PDF is written inside the current company's folder under the database path.
        pdfPath = g_strDatabasePath & g_strMyCompanyID & "\"
        pdfPath944 = pdfPath & "944-Report.pdf"

        Try
            Call PrintPage_1()
            Call PrintPage_2()

            ' The voucher page is added only when a balance is due.
            If Decimal.Parse(TextBox153.Text) > 0 Then
                Call PrintPage_V()
            End If

            C1PdfDocument1.Save(pdfPath944)
            StartAndWaitProcess(pdfPath944)
        Catch Err As Exception
            MsgBox("Error Print Federal 941 Form (Wait for a few seconds and try again)." & SPACE_3 & Err.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' The saved file is removed on every path once the call above has returned or thrown.
            If System.IO.File.Exists(pdfPath944) = True Then My.Computer.FileSystem.DeleteFile(pdfPath944)
            C1PdfDocument1.Clear()
            ' Runs on every path, after Save, so the pages never lose a font or an image while
            ' they are being written.
            DisposePrintResources(m_PrintResources)
        End Try
    End Sub

    ' The fonts, formats and form images the pages draw with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)

End Class
