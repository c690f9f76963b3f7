' Fills in and prints a quarterly federal payroll tax return form from the payroll register.
' GetWagesToTax reads each day's wage and tip amounts for the quarter's three months, turns them
' into daily and monthly tax amounts, and writes them into the Month_1, Month_2 and Month_3 boxes
' and the month total boxes. Amount boxes are cleaned up when they lose focus, and that event runs
' ReCalculate_941, which rebuilds the dependent line totals and the balance-due or overpayment
' boxes. ActPrint_Click then draws the pages into one PDF, opens it, and deletes the file
' afterwards.
Imports WindowsApplication_PR.Module_Main
Imports WindowsApplication_PR.Module_StringFormat
Imports WindowsApplication_PR.Module_MSG
Imports WindowsApplication_PR.Module_TaxTables
Imports WindowsApplication_PR.Module_Calculation
Imports WindowsApplication_PR.Module_QuarterEndDate
Imports System.Data.SqlClient
Imports WindowsApplication_PR.Module_DateString

Imports C1.C1Pdf
Imports C1.Util.Win.Common
Imports C1.Win.C1Input
Imports C1.Win.C1Report

Imports WindowsApplication_PR.Utility

Partial Class PR_941_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox152 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox151 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox119 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox87 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox153 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Fills the daily grid and the three month totals for the quarter between the two dates; any
    ''' failure is shown in a message box and leaves the boxes as they were at that point.
    ''' </summary>
    Private Sub GetWagesToTax(ByVal datQuarterFirstDay As Date, ByVal datQuarterLastDay As Date)
        'Get the taxable wages for each emoployee every month==========================
        Dim Wages_1(,) As Decimal
        Dim Tips_1(,) As Decimal
        Dim SsTips_1(,) As Decimal
        Dim TaxableTips_1(,) As Decimal
        Dim OnlySsTips_1(,) As Decimal
        Dim decEmployeeTotalTaxableWages_Month1 As Decimal
        Dim decEmployeeTotalTaxableWages_Month2 As Decimal
        Dim decEmployeeTotalTaxableWages_Month3 As Decimal
        Dim decEmployeeTotalTaxableWages_Quarter As Decimal

        ' Always January 1 of the quarter's year, so every quarter of a year uses the same yearly
        ' limit.
        Dim dat941Line5a1Column1ThresholdAmountValue As Date = New Date(datQuarterFirstDay.Year, 1, 1)

        Dim decWageMaxSocial As Decimal = GetEmployerSocialSecurityTaxLimit(CStr(dat941Line5a1Column1ThresholdAmountValue.Year))

        'Payroll register stores the earnings pay of each week in industrial code order
        ReDim Wages_1(4, 32)
        ' Indexed (month, day); the loops below read only months 1 to 3 and days 1 to 31, so row
        ' 0, column 0 and column 32 stay zero.
        ReDim Tips_1(4, 32)
        ReDim SsTips_1(4, 32)
        ReDim TaxableTips_1(4, 32)
        ReDim OnlySsTips_1(4, 32)

        decEmployeeTotalTaxableWages_Month1 = 0
        decEmployeeTotalTaxableWages_Month2 = 0
        decEmployeeTotalTaxableWages_Month3 = 0
        decEmployeeTotalTaxableWages_Quarter = 0

        Try
            'The first month is the one stored in the sql server
            Call GetTaxLiabilityForEmployee(datQuarterFirstDay, datQuarterLastDay, _
                                                Wages_1, Tips_1, SsTips_1, TaxableTips_1, OnlySsTips_1, 0, False)

            'GET THE WAGES TO BE TAXED FOR EACH WEEK OF EACH MONTH OF THE QUARTER
            Dim decWeeklyWagesToBeTaxed As Decimal
            ' Declared Integer despite its prefix; it is the month index into the arrays and the
            ' Select Case below.
            Dim decCompanyMonth As Integer, intDay As Integer

            Dim decWagesToBeTaxed_Month1 As Decimal
            Dim decWagesToBeTaxed_Month2 As Decimal
            Dim decWagesToBeTaxed_Month3 As Decimal

            For decCompanyMonth = 1 To 3
                For intDay = 1 To 31
                    ' Days where all five amounts are zero are skipped, so their Month_n boxes
                    ' keep whatever text they already had.
                    If Wages_1(decCompanyMonth, intDay) <> 0 _
                        Or Tips_1(decCompanyMonth, intDay) <> 0 _
                        Or SsTips_1(decCompanyMonth, intDay) <> 0 _
                        Or TaxableTips_1(decCompanyMonth, intDay) <> 0 _
                        Or OnlySsTips_1(decCompanyMonth, intDay) <> 0 _
                        Then

                        ' Each product is formatted with gstrDecimalStringFormat_V9 and read back
                        ' with Val before adding, so every term is cut to that format on its own
                        ' and the day's value is the sum of those cut terms. Wages and SsTips use
                        ' m_dblRate4, Tips and TaxableTips use m_dblRate5, and OnlySsTips uses
                        ' m_dblRate3.
                        decWeeklyWagesToBeTaxed = Val(Format(Wages_1(decCompanyMonth, intDay) * m_dblRate4, gstrDecimalStringFormat_V9)) _
                                                 + Val(Format(SsTips_1(decCompanyMonth, intDay) * m_dblRate4, gstrDecimalStringFormat_V9)) _
                                                 + Val(Format(Tips_1(decCompanyMonth, intDay) * m_dblRate5, gstrDecimalStringFormat_V9)) _
                                                 + Val(Format(TaxableTips_1(decCompanyMonth, intDay) * m_dblRate5, gstrDecimalStringFormat_V9)) _
                                                 + Val(Format(OnlySsTips_1(decCompanyMonth, intDay) * m_dblRate3, gstrDecimalStringFormat_V9))

                        ' Adds the day's amount to its month's running total and shows it in the
                        ' matching box. For example, day 5 of month 2 adds to
                        ' decWagesToBeTaxed_Month2 and writes Month_2.Item(5).
                        Select Case decCompanyMonth
                            Case 1
                                decWagesToBeTaxed_Month1 += decWeeklyWagesToBeTaxed
                                Month_1.Item(intDay).Text = FormatNumber(decWeeklyWagesToBeTaxed, 2)
                            Case 2
                                decWagesToBeTaxed_Month2 += decWeeklyWagesToBeTaxed
                                Month_2.Item(intDay).Text = FormatNumber(decWeeklyWagesToBeTaxed, 2)
                            Case 3
                                decWagesToBeTaxed_Month3 += decWeeklyWagesToBeTaxed
                                Month_3.Item(intDay).Text = FormatNumber(decWeeklyWagesToBeTaxed, 2)
                        End Select
                    End If
                Next intDay
            Next decCompanyMonth

            'Following the Descriptiopn added to the state form, only value is excluded, sick pay is used in top half of the form.
            'There is no need for monetary compensation exclusion either.
            Call GetFederalWithholdingByDay(datQuarterFirstDay, datQuarterLastDay, _
                                Month_1, Month_2, Month_3, _
                                decWagesToBeTaxed_Month1, decWagesToBeTaxed_Month2, decWagesToBeTaxed_Month3)


            ' A month whose total is zero gets an empty box, but the quarter total below is always
            ' written, so it shows 0.00 when nothing was taxed.
            TextBox87.Text = CStr(IIf(decWagesToBeTaxed_Month1 <> 0, FormatNumber(decWagesToBeTaxed_Month1, 2), ""))
            TextBox119.Text = CStr(IIf(decWagesToBeTaxed_Month2 <> 0, FormatNumber(decWagesToBeTaxed_Month2, 2), ""))
            TextBox151.Text = CStr(IIf(decWagesToBeTaxed_Month3 <> 0, FormatNumber(decWagesToBeTaxed_Month3, 2), ""))
            TextBox152.Text = FormatNumber(decWagesToBeTaxed_Month1 + decWagesToBeTaxed_Month2 + decWagesToBeTaxed_Month3, 2)

        Catch ex As Exception
            MsgBox(STR_ERROR + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Runs on success and on error alike, releasing the five work arrays.
            Erase Wages_1
            Erase Tips_1
            Erase SsTips_1
            Erase TaxableTips_1
            Erase OnlySsTips_1
        End Try
    End Sub


    ''' <summary>
    ''' Keeps only digits and control characters, so a keystroke such as a letter or '.' never
    ''' reaches the box.
    ''' </summary>
    Private Sub TextaAmountBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox26.KeyPress, TextBox24.KeyPress, TextBox23.KeyPress, TextBox22.KeyPress, TextBox20.KeyPress, TextBox11.KeyPress, TextBox187.KeyPress, TextBox188.KeyPress
        If (Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = ChrW(Keys.Delete) OrElse e.KeyChar = ChrW(Keys.Back)) Then
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the box as a plain two-decimal number and then recalculates the return, so every
    ''' dependent line follows each edit.
    ''' </summary>
    Private Sub TextaAmountBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox26.Leave, TextBox24.Leave, TextBox23.Leave, TextBox22.Leave, TextBox20.Leave, TextBox11.Leave, TextBox187.Leave, TextBox188.Leave
        Try
            ' Must be set before the recalculation in Finally, because ReCalculate_941 does
            ' nothing while the flag is False.
            blnFlagCalculation = True
            Dim decCalculateWage As Decimal
            ' Text that cannot be read as a number, including an empty box, throws here and the
            ' Catch clears the box.
            decCalculateWage = CDec(sender.Text)

            ' Decimal.Round uses banker's rounding and the format has no group separators. For
            ' example, "1234" becomes "1234.00" and 2.345 becomes 2.34.
            sender.Text = CStr(Decimal.Round(decCalculateWage, 2).ToString("##########################0.00"))
        Catch ex As Exception
            sender.Text = ""
        Finally
            ' Runs even when the text was cleared, so the totals always match the boxes as they
            ' now stand.
            Call ReCalculate_941()
        End Try
    End Sub

    Private Sub ReCalculate_941()

        ' Nothing is recalculated until an amount box has been left at least once.
        If blnFlagCalculation = True Then
            'Line 6a
            TextBox12.Text = FormatNumber(ToDecimal(TextBox11.Text) * 0.124, 2)
            'Line 10
            TextBox19.Text = FormatNumber(ToDecimal(TextBox12.Text) _
                                        + ToDecimal(TextBox14.Text) _
                                        + ToDecimal(TextBox16.Text) _
                                        + ToDecimal(TextBox18.Text), 2)
            'Line 13
            CheckBox1.Checked = CBool(IIf(ToDecimal(TextBox19.Text) = 0, True, False))

            'Line 15
            TextBox21.Text = FormatNumber(ToDecimal(TextBox10.Text) _
                                        + ToDecimal(TextBox19.Text) _
                                        + ToDecimal(TextBox20.Text), 2) 'if this value is positive, user owe IRS money
            'Line 19
            TextBox25.Text = FormatNumber(ToDecimal(TextBox21.Text) _
                                        + ToDecimal(TextBox22.Text) _
                                        + ToDecimal(TextBox23.Text) _
                                        + ToDecimal(TextBox24.Text), 2)

            TextBox187.Text = FormatNumber(ToDecimal(TextBox25.Text) - ToDecimal(TextBox188.Text), 2)

            ' When the two are equal, the Else branch runs and TextBox28 shows 0.00.
            If ToDecimal(TextBox187.Text) > ToDecimal(TextBox26.Text) Then
                'Then the company owed irs more money than what he had given them
                TextBox27.Text = FormatNumber(ToDecimal(TextBox187.Text) - ToDecimal(TextBox26.Text), 2)
                TextBox28.Text = ""
                'Line 14 (Balance Due)
                TextBox153.Text = TextBox27.Text
            Else
                'Then the company should ask the IRS for money to regain
                TextBox28.Text = FormatNumber(ToDecimal(TextBox26.Text) - ToDecimal(TextBox187.Text), 2)
                TextBox27.Text = ""
                ' The overpayment branch sets this to 1, and that value alone never makes
                ' ActPrint_Click print page 4, which needs more than 1.
                TextBox153.Text = "1"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Makes Enter behave like Tab by sending a Tab keystroke, so focus moves to the next control.
    ''' </summary>
    Private Sub PR_941_26_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    

    Private Sub ActPrint_Click(sender As System.Object, e As System.EventArgs) Handles ActPrint.Click
        ' Starts with an empty document so pages from an earlier print are not saved again.
        Call C1PdfDocument1.Clear()

        Dim blnResult As Boolean
        Dim strSourceFullPath As String
        Dim strDestinationFullPath As String

        'this code is written based on the expectation that the first page only will have taxable wages
        If ToDecimal(TextBox28.Text) > 0 And CheckBox2.Checked = False And CheckBox3.Checked = False Then
            ' With an overpayment and neither of the two choices ticked, CheckBox3 is ticked
            ' before the pages are drawn.
            CheckBox3.Checked = True
        End If

        ' The PDF is named after the current company entity and placed in the company's samples
        ' folder under the database path.
        strSourceFullPath = g_strDatabasePath & g_strMyCompanyID & gstrFDR_DATA_GATHERER_SAMPLES_FOLDER
        strDestinationFullPath = strSourceFullPath & g_strCurrentCompanyENTITY & ".pdf"

        ' Mid is 1-based, so this tests the 13th character of the module string. The EFW2 test
        ' below reads the same character.
        blnResult = CBool(IIf(Mid(g_strCustomerModules, 13, 1) = "1", True, False))
        Try
            ' Only when that character is "4" is the user asked whether to rebuild the information
            ' files for the current year and quarter.
            If Mid(g_strCustomerModules, 13, 1) = "4" Then 'EFW2
                Using frmError As New ErrorForm

                frmError.g_blnFlagYes = True
                frmError.g_strTextMSG = "Do you want to update the Information files for yourself and the company you are currently using?"
                If frmError.ShowDialog = System.Windows.Forms.DialogResult.Yes Then
                    Call Create941InformationFile(CStr(g_Year), CStr(g_Quarter))
                End If
                End Using
            End If

            'Page 1 and Page 2 are about the company for each employee
            'Page 3 is about the company for this quarter =============================================
            'All of the Pages will be printed no matter whether company current quarter has wages to tax or not

            Call PrintPage_1()
            ' Pages 1 and 2 are drawn on every print, and pages 3 and 4 are optional.
            Call PrintPage_2()

            ' Page 3 is added only when the second entry of ComboBox1 is selected.
            If ComboBox1.SelectedIndex = 1 Then Call PrintPage_3()

            ' Page 4 is added only when the balance due is more than 1.
            If ToDecimal(TextBox153.Text) > 1 Then Call PrintPage_4()

            ' Saving must come before opening the file, and the disposal in Finally must come
            ' after saving, because the document still uses the print resources until then.
            C1PdfDocument1.Save(strDestinationFullPath)
            Call StartAndWaitProcess(strDestinationFullPath)
        Catch ex As Exception
            MsgBox(STR_ERROR + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        Finally
            ' Deletes the PDF after StartAndWaitProcess returns or after an error, so the file
            ' does not stay in the samples folder.
            If System.IO.File.Exists(strDestinationFullPath) Then My.Computer.FileSystem.DeleteFile(strDestinationFullPath)

            C1PdfDocument1.Clear()
            DisposePrintResources(m_PrintResources)
        End Try
    End Sub

    ' The fonts, formats and form images the pages draw with. The document reads them until it is
    ' saved, so ActPrint_Click disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)

End Class
