Imports System.IO

Partial Class PR_944_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox457 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox458 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The order matters: Months must hold its twelve boxes before Calculate944 runs, because
    ''' GetTaxLiability writes month totals through Months.Item(1 to 12). Both character-box arrays
    ''' must exist before RetrieveGeneralInfomation fills them.
    ''' </summary>
    Private Sub PR_944_26_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        Me.C1PictureBox1.BackgroundImage = My.Resources._26_f944_1
        Me.C1PictureBox2.BackgroundImage = My.Resources._26_f944_2
        Me.C1PictureBox4.BackgroundImage = My.Resources._26_f944_v
        Call GetMounthCollections()
        ' Each box in these arrays takes one character: nine for the company name and five for the
        ' preparer field read from key 19.
        Me.myTextBoxArray1 = New System.Windows.Forms.TextBox() {TextBox1, TextBox8, TextBox20, TextBox23, TextBox24, TextBox53, TextBox54, TextBox55, TextBox56}
        Me.myTextBoxArray4 = New System.Windows.Forms.TextBox() {TextBox38, TextBox31, TextBox32, TextBox33, TextBox34}
        Call RetrieveGeneralInfomation()
        Call Calculate944()
    End Sub
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Copies company fields from keys 0 to 7 and 12 to 14, and preparer fields from keys 0 to 24,
    ''' into several panels, so one value such as the company name appears in more than one box. Any
    ''' exception shows MSG0226 and leaves the boxes after the failing line unfilled.
    ''' </summary>
    Private Sub RetrieveGeneralInfomation()
        Dim CompanyName As String = String.Empty
        Try
            'RETRIEVE GENERAL INFORMATION
            Dim hstbTable As New Hashtable
            RetrieveCompanyInfomation(hstbTable)
            CompanyName = hstbTable.Item(0)
            ' Len returns the length, and a nonzero length counts as True, so an empty name skips
            ' the character boxes while TextBox30 and TextBox160 are still set.
            If Len(CompanyName) Then

                ' Example: " AB C " becomes "AB C" after Trim and "ABC" after Replace, which fills
                ' the first three boxes and leaves the other six untouched.
                CompanyName = Trim(CompanyName)
                'Delete all space into string
                CompanyName = Replace(CompanyName, " ", "")

                '---filling for mCopanyName for formating box 1
                For index As Integer = 0 To Math.Min(CompanyName.Length, myTextBoxArray1.Length) - 1
                    ' There are nine boxes; non-space characters beyond the ninth are not shown.
                    Me.myTextBoxArray1(index).Text = CompanyName(index).ToString
                Next

            End If

            ' Key 4 is not read anywhere here. TextBox160 down to TextBox154 repeat keys 0, 1, 2,
            ' 3, 5, 6 and 7, in that order.
            TextBox2.Text = hstbTable.Item(1)
            TextBox3.Text = hstbTable.Item(2)
            TextBox4.Text = hstbTable.Item(3)
            TextBox5.Text = hstbTable.Item(5)
            TextBox6.Text = hstbTable.Item(6)
            TextBox7.Text = hstbTable.Item(7)

            TextBox29.Text = hstbTable.Item(1)
            TextBox30.Text = hstbTable.Item(0)

            TextBox160.Text = hstbTable.Item(0)
            TextBox159.Text = hstbTable.Item(1)
            TextBox158.Text = hstbTable.Item(2)
            TextBox157.Text = hstbTable.Item(3)
            TextBox156.Text = hstbTable.Item(5)
            TextBox155.Text = hstbTable.Item(6)
            TextBox154.Text = hstbTable.Item(7)
            Dim hstbPreparer As New Hashtable
            RetrievePreparerInformation(hstbPreparer)
            TextBox36.Text = hstbPreparer.Item(17)
            TextBox37.Text = hstbPreparer.Item(18)
            CompanyName = hstbPreparer.Item(19)
            CompanyName = Trim(CompanyName)
            ' Unlike the company name, only the outer spaces are trimmed here. Every character,
            ' including inner spaces, fills the five boxes in myTextBoxArray4; a value longer than
            ' the five boxes goes whole into the first.
            If CompanyName.Length > 5 Then
                Me.myTextBoxArray4(0).Text = CompanyName
            Else
                ' Example: "12 34" has length 5, so it takes this branch and fills the boxes with
                ' '1', '2', ' ', '3', '4'.
                For index As Integer = 0 To CompanyName.Length - 1
                    Me.myTextBoxArray4(index).Text = CompanyName(index).ToString
                Next
            End If

            ' The global setup flag chooses where the three signer boxes come from: company keys
            ' 12 to 14 when it is True, otherwise preparer keys 20 to 22.
            If g_blnDefaultUseCompanyPreparerInformationForSigner_Setup = True Then
                TextBox39.Text = hstbTable.Item(12)
                TextBox40.Text = hstbTable.Item(13)
                TextBox41.Text = hstbTable.Item(14)
            Else
                TextBox39.Text = hstbPreparer.Item(20)
                TextBox40.Text = hstbPreparer.Item(21)
                TextBox41.Text = hstbPreparer.Item(22)
            End If
            TextBox43.Text = hstbPreparer.Item(0)
            TextBox44.Text = hstbPreparer.Item(2)
            TextBox45.Text = hstbPreparer.Item(3)
            TextBox46.Text = hstbPreparer.Item(5)
            TextBox47.Text = hstbPreparer.Item(23)
            TextBox48.Text = hstbPreparer.Item(24)
            TextBox49.Text = hstbPreparer.Item(7)
            TextBox52.Text = hstbPreparer.Item(6)
        Catch Ex As Exception
            MsgBox(MSG0226 & Ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    ''' <summary>
    ''' Covers January 1 to December 31 of g_Year. Each derived line is formatted to two decimals
    ''' and then parsed back from its box, so each later line works from amounts rounded to cents.
    ''' </summary>
    Private Sub Calculate944()
        Dim dtmFirstDay As Date, dtmLastDay As Date, dblTaxLiability As Decimal = 0

        dtmFirstDay = New Date(g_Year, 1, 1)
        dtmLastDay = New Date(g_Year, 12, 31)

        Dim hstbAllEmployeeWages1 As New Hashtable
        ' The wage hashtable is read at keys 0, 1, 3, 5 and 6 below. These are the employee count,
        ' social security wages, social security tips, Medicare wages and additional Medicare
        ' wages.
        GetSubjectWagesOfChecks(dtmFirstDay, dtmLastDay, hstbAllEmployeeWages1, PR_EmployeeType._941)

        '---------1. Number of employees who received wages, tips, or other compensation for the pay period including: Mar. 12 (Quarter 1), June 12 (Quarter 2), Sept. 12 (Quarter 3), Dec. 12 (Quarter 4)

        TextBox9.Text = FormatNumber(hstbAllEmployeeWages1.Item(0), 2)

        '2Wages, tips, and other compensation
        TextBox10.Text = FormatNumber(GetFederalDeductionAmount(dtmFirstDay, dtmLastDay, PR_DeductionDefault._FederalWT, PR_EmployeeType._941), 2)

        '2a Taxable social security wages 
        TextBox11.Text = FormatNumber(hstbAllEmployeeWages1.Item(1), 2)
        '2b Taxable social security tips 
        TextBox13.Text = FormatNumber(hstbAllEmployeeWages1.Item(3), 2)

        '2c Taxable Medicare wages and tips 
        TextBox15.Text = FormatNumber(hstbAllEmployeeWages1.Item(5), 2)
        '2d Taxable wages and tips subject to Additional Medicare Tax withholding
        TextBox17.Text = FormatNumber(hstbAllEmployeeWages1.Item(6), 2)

        '2a 12.4% Taxable social security wages 
        TextBox12.Text = FormatNumber(Decimal.Parse(TextBox11.Text) * g_dblRateSS, 2)
        '2b 12.4% Taxable social security tips 
        TextBox14.Text = FormatNumber(Decimal.Parse(TextBox13.Text) * g_dblRateSS, 2)
        '2c 2.9% Taxable Medicare wages and tips 
        TextBox16.Text = FormatNumber(Decimal.Parse(TextBox15.Text) * g_dblRateMed, 2)
        '2d 0.9% Taxable wages and tips subject to Additional Medicare Tax withholding
        TextBox18.Text = FormatNumber(Decimal.Parse(TextBox17.Text) * g_dblRateAddHiMed, 2)

        '3 Total = (+ 2a + 2b + 2c +2d) 
        TextBox19.Text = FormatNumber(Decimal.Parse(TextBox12.Text) + Decimal.Parse(TextBox14.Text) + Decimal.Parse(TextBox16.Text) + Decimal.Parse(TextBox18.Text), 2)

        CheckBox1.Checked = IIf(Decimal.Parse(TextBox19.Text) = 0, True, False)

        '4 Total social security and Medicare tax (add lines 2a through 3).
        TextBox21.Text = FormatNumber(Decimal.Parse(TextBox10.Text) + Decimal.Parse(TextBox19.Text), 2)
        '5a Taxes before adjustments  (add lines 2 and 4).  
        TextBox71.Text = TextBox21.Text

        ' Below the threshold, only CheckBox4 is set. At or above it, CheckBox5 is set and the
        ' monthly liability is built.
        If Decimal.Parse(TextBox71.Text) < m_dblMaxLine_5 Then
            CheckBox4.Checked = True
        Else
            CheckBox5.Checked = True

            '5b Taxes before adjustments  (add lines 2 and 4).  

            GetTaxLiability(dtmFirstDay, dtmLastDay)
            If TextBox69.Text <> "" AndAlso Decimal.Parse(TextBox69.Text) <> Decimal.Parse(TextBox71.Text) Then

                TextBox22.Text = FormatNumber(Decimal.Parse(TextBox69.Text) - Decimal.Parse(TextBox21.Text), 2)
            End If

        End If

        '7 Total deposits: 
        dblTaxLiability = GetTaxesDepositPaid(g_Year, dtmFirstDay, dtmLastDay, PR_Subject._FWT, "", 0)
        TextBox89.Text = FormatNumber(dblTaxLiability, 2)

        ReCalculate_944()

    End Sub
    ''' <summary>
    ''' GetTaxLiabilityForEmployee fills five month-by-day arrays indexed from 1. This method turns
    ''' them into one rounded total per month, written through Months, and a year total in
    ''' TextBox69. Any exception shows its message and leaves the remaining months unwritten.
    ''' </summary>
    Private Sub GetTaxLiability(ByVal datFirstDay As Date, ByVal datLastDay As Date)

        Dim arrHearnAmt(13, g_DayOfMonth + 1) As Decimal
        Dim arrFwtAmt(13, g_DayOfMonth + 1) As Decimal
        Dim arrFicaSocSecAmt(13, g_DayOfMonth + 1) As Decimal
        Dim arrFicaMedicareAmt(13, g_DayOfMonth + 1) As Decimal
        Dim arrAdditionalMedTaxAmt(13, g_DayOfMonth + 1) As Decimal

        Try

            Call GetTaxLiabilityForEmployee(datFirstDay, datLastDay, arrHearnAmt, arrFicaSocSecAmt, arrFicaMedicareAmt, arrFwtAmt, arrAdditionalMedTaxAmt, 0, True)

            Dim sglTempAmt As Decimal = 0
            Dim sglTotalQuaterly As Decimal = 0
            Dim sglFicaAmt As Decimal = 0
            Dim sglDeductionAmt As Decimal = 0
            Dim datTempDate As Date
            For intMonth As Integer = 1 To 12
                sglTempAmt = 0
                For intDay As Integer = 1 To g_DayOfMonth

                    If (arrHearnAmt(intMonth, intDay) <> 0) Or (arrFicaSocSecAmt(intMonth, intDay) <> 0) Or (arrFicaMedicareAmt(intMonth, intDay) <> 0) Or _
                    (arrFwtAmt(intMonth, intDay) <> 0) Or (arrAdditionalMedTaxAmt(intMonth, intDay) <> 0) Then

                        ' Each of the five day amounts is multiplied by its rate and rounded to
                        ' cents away from zero before summing. Example: a product of 12.345
                        ' becomes 12.35, where banker's rounding would give 12.34.
                        sglFicaAmt = (Math.Round(CDec(arrHearnAmt(intMonth, intDay)) * m_dblRate4, 2, MidpointRounding.AwayFromZero) + _
                           Math.Round(CDec(arrFicaMedicareAmt(intMonth, intDay)) * m_dblRate4, 2, MidpointRounding.AwayFromZero) + _
                           Math.Round(CDec(arrFicaSocSecAmt(intMonth, intDay)) * m_dblRate5, 2, MidpointRounding.AwayFromZero) + _
                           Math.Round(CDec(arrFwtAmt(intMonth, intDay)) * m_dblRate5, 2, MidpointRounding.AwayFromZero) + _
                           Math.Round(CDec(arrAdditionalMedTaxAmt(intMonth, intDay)) * m_dblRate3, 2, MidpointRounding.AwayFromZero))

                        ' This month-day-year text is parsed in the invariant culture.
                        datTempDate = Date.Parse(intMonth.ToString + "-" + intDay.ToString + "-" + g_Year.ToString, System.Globalization.CultureInfo.InvariantCulture)

                        ' The federal withholding for that single day is added to the day's tax
                        ' amounts.
                        sglDeductionAmt = GetFederalDeductionAmount(datTempDate, datTempDate, PR_DeductionDefault._FederalWT, PR_EmployeeType._941)

                        ' FormatNumber returns text that is converted back to Decimal for +=, so
                        ' each day's sum is rounded to cents before it is added to the month.
                        sglTempAmt += FormatNumber(CDec(sglFicaAmt + sglDeductionAmt), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                    End If

                Next

                ' The month total goes into the box stored at position intMonth, and the same
                ' rounded amount is added to the year total.
                Months.Item(intMonth).Text = FormatNumber(sglTempAmt, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                sglTotalQuaterly = sglTotalQuaterly + FormatNumber(sglTempAmt, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)


            Next
            TextBox69.Text = FormatNumber(sglTotalQuaterly, 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
    ''' <summary>
    ''' The order of adding fixes which box each month's total lands in: TextBox57 receives the
    ''' first month and TextBox68 the twelfth.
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
    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox70.KeyPress
        Dim intReject As Integer
        ' Only characters for which Char.IsNumber or Char.IsControl is true get through, so
        ' backspace works but a decimal point or minus sign is rejected.
        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "" Then intReject = 0 Else intReject = 1
        If intReject <> 0 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Rounds the typed amount to two places with Decimal.Round, which uses banker's rounding:
    ''' 12.345 becomes "12.34". Text that CDec cannot convert, including empty text, clears the box.
    ''' ReCalculate_944 runs in either case.
    ''' </summary>
    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox70.Leave

        Try
            Dim Money As Decimal = CDec(sender.Text)
            sender.Text = Decimal.Round(Money, 2).ToString("0.00")
        Catch ex As Exception
            sender.Text = ""
        Finally
            ReCalculate_944()
        End Try
    End Sub
    ''' <summary>
    ''' The chain of lines is: TextBox19 = 12 + 14 + 16 + 18, TextBox21 = 10 + 19, TextBox25 = 21 +
    ''' 22, and TextBox71 = 25 − 70. TextBox71 is then compared with deposits in TextBox89. Example:
    ''' 500.00 against 450.00 gives a balance due of 50.00. 400.00 against 450.00 gives an
    ''' overpayment of 50.00, and equal amounts take the overpayment branch with 0.00.
    ''' </summary>
    Private Sub ReCalculate_944()
        TextBox19.Text = FormatNumber(ToDecimal(TextBox12.Text) + ToDecimal(TextBox14.Text) + ToDecimal(TextBox16.Text) + ToDecimal(TextBox18.Text), 2)
        '4 Total social security and Medicare tax (add lines 2a through 3).
        TextBox21.Text = FormatNumber(ToDecimal(TextBox10.Text) + ToDecimal(TextBox19.Text), 2)
        '5a Taxes before adjustments (add lines 2 and 4). 
        TextBox25.Text = FormatNumber(ToDecimal(TextBox21.Text) + ToDecimal(TextBox22.Text), 2)
        '    (line 5a column 2 minus 5a column 1).
        TextBox71.Text = FormatNumber(ToDecimal(TextBox25.Text) - ToDecimal(TextBox70.Text), 2)
        '8 Balance due (subtract line 7 from line 5d). 
        If ToDecimal(TextBox71.Text) > ToDecimal(TextBox89.Text) Then

            TextBox27.Text = FormatNumber(ToDecimal(TextBox71.Text) - ToDecimal(TextBox89.Text), 2)
            ' ActPrint_Click reads TextBox153 to decide whether the third page is printed, so this
            ' box is set on both branches.
            TextBox153.Text = TextBox27.Text
            TextBox28.Text = "" : CheckBox2.Checked = False : CheckBox3.Checked = False
            CheckBox2.Enabled = False : CheckBox3.Enabled = False
        Else

            TextBox28.Text = FormatNumber(ToDecimal(TextBox89.Text) - ToDecimal(TextBox71.Text), 2)
            TextBox27.Text = ""
            TextBox153.Text = "0.00"
            ' The overpayment branch checks CheckBox3 and enables both choices. The balance-due
            ' branch clears and disables them.
            CheckBox3.Checked = True
            'Enabled check box after 2006
            CheckBox2.Enabled = True : CheckBox3.Enabled = True

        End If
    End Sub
    Private Sub PR_941_25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            ' Sending a Tab keystroke moves focus to the next control when Enter is pressed.
            SendKeys.Send(vbTab)

        End If
    End Sub

    ''' <summary>
    ''' When there is an overpayment but neither choice is checked, CheckBox3 is checked before
    ''' printing. The file path joins the database path, the company ID, STR_MEDIATYPE_SYMBOL and
    ''' FORM_STR_941.
    ''' </summary>
    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        C1PdfDocument1.Clear()
        If (ToDecimal(TextBox28.Text) > 0) And (CheckBox2.Checked = False) And (CheckBox3.Checked = False) Then

            CheckBox3.Checked = True
        End If
        Dim strFileSource As String

        Dim strAppPath As String = g_strDatabasePath + g_strMyCompanyID + STR_MEDIATYPE_SYMBOL
        strFileSource = strAppPath + FORM_STR_941

        Try

            Call PrintPage_1()
            Call PrintPage_2()
            ' The third page is drawn only when TextBox153 holds a balance due above zero.
            If Decimal.Parse(TextBox153.Text) > 0 Then
                Call PrintPage_V()
            End If

            C1PdfDocument1.Save(strFileSource)

            Call StartAndWaitProcess(strFileSource)

        Catch ex As Exception
            MsgBox(MSG0258 & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs after StartAndWaitProcess returns or after an error, so the file is removed in
            ' both cases. The document is cleared and the drawing resources are disposed after the
            ' save.
            If File.Exists(strFileSource) Then : My.Computer.FileSystem.DeleteFile(strFileSource) : End If
            C1PdfDocument1.Clear()
            DisposePrintResources(m_PrintResources)
        End Try
    End Sub

    ' The fonts, formats and form images the pages draw with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)

End Class
