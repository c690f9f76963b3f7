Imports VB = Microsoft.VisualBasic

Partial Class PR_943_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox

    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Calculate Values of Total Social Security wages, Tips and Group Term Life Insurance (Lines 2a+2b+2c ) 
    ''' that are subject to employer and employee taxes.
    ''' </summary>
    ''' <param name="datFirstDay">First day of the first month in the quarter.</param>
    ''' <param name="datLastDay">Last day of the last month in the quarter.</param>
    ''' <param name="dblTotalWagesToSSTax">Total taxable wages paid to employees for the quarter subject to Social Security Tax (Line 2c).</param>
    ''' <param name="dblTotalWagesToMedTax">Total wages paid to employees for the quarter subject to Medicare Tax (Line 2e).</param>
    ''' <param name="dblTotalWagesToAddHiMedTax">Total wages paid to employees for the quarter subject to Additional Hi Med Tax.</param>
    Private Sub GetTaxLiability(ByVal datFirstDay As DateTime, ByVal datLastDay As DateTime, _
                                ByRef dblTotalWagesToSSTax As Decimal, ByRef dblTotalWagesToMedTax As Decimal, _
                                ByRef dblTotalWagesToAddHiMedTax As Decimal)
        Dim i As Integer
        ' Sized (12, 31) so that months 1-12 and days 1-31 index directly. Row and column 0 stay
        ' unused.
        Dim GM(12, 31) As Decimal, CM(12, 31) As Decimal, q11(12, 31) As Decimal, TF(12, 31) As Decimal, BP(12, 31) As Decimal
        Try
            Call GetTaxLiabilityForEmployee(datFirstDay, datLastDay, GM, CM, q11, TF, BP, PR_EmployeeType._943, True)

            ' We need to add values for q11 (box 5c) and TF(box5f)
            Dim AllMonths, AllDays, FederalWT, FederalAmount As Decimal

            AllMonths = 0
            For i = 1 To 12
                AllMonths = 0

                For k = 1 To 31
                    ' Days where every array is zero are skipped, so their federal withholding is
                    ' never looked up and their daily field is left unchanged.
                    If Not GM(i, k) = 0 Or Not CM(i, k) = 0 Or Not q11(i, k) = 0 Or Not TF(i, k) = 0 Or Not BP(i, k) = 0 Then

                        ' The ByRef totals are added onto whatever the caller passes in, so
                        ' callers should pass zero.
                        dblTotalWagesToSSTax = dblTotalWagesToSSTax + Val(q11(i, k))
                        dblTotalWagesToMedTax = dblTotalWagesToMedTax + Val(TF(i, k))
                        dblTotalWagesToAddHiMedTax = dblTotalWagesToAddHiMedTax + Val(BP(i, k))

                        ' Employee share for the day: the SS rate applies to GM and q11, the
                        ' Medicare rate to CM and TF, and the Additional Medicare rate to BP. For
                        ' example, 1000 in q11 at an SS rate of 0.062 gives 62.
                        AllDays = GM(i, k) * g_dblRateEmployeeSS + _
                         q11(i, k) * g_dblRateEmployeeSS + _
                         CM(i, k) * g_dblRateEmployeeMed + _
                         TF(i, k) * g_dblRateEmployeeMed + _
                         BP(i, k) * g_dblRateAddHiMed

                        ' This is only reached for days that have values, so those days must be
                        ' real calendar dates. The string is read month first in any culture.
                        Dim datedate As Date = Date.Parse(i.ToString() & "/" & k.ToString & "/" & g_Year.ToString, System.Globalization.CultureInfo.InvariantCulture)
                        FederalAmount = GetFederalDeductionAmount(datedate, datedate, PR_DeductionDefault._FederalWT, PR_EmployeeType._943)

                        ' The day is rounded to cents before being added to the month, so a month
                        ' total is the sum of rounded days.
                        AllDays = FormatNumber(AllDays + FederalAmount, 2)

                        AllMonths = AllMonths + AllDays

                        ' Daily and first monthly fields are written only for the first combo
                        ' option, while TotalMounths_2 and TextBox440 are always written.
                        If ComboBox1.SelectedIndex = 0 Then
                            Select Case i
                                Case 1
                                    ' The day's amount is added to the text already in the field,
                                    ' so the fields must be cleared before this runs, or amounts
                                    ' from an earlier run accumulate.
                                    Month_1(k).Text = FormatNumber(Val(Month_1(k).Text) + AllDays, 2)
                                Case 2
                                    Month_2(k).Text = FormatNumber(Val(Month_2(k).Text) + AllDays, 2)
                                Case 3
                                    Month_3(k).Text = FormatNumber(Val(Month_3(k).Text) + AllDays, 2)
                                Case 4
                                    Month_4(k).Text = FormatNumber(Val(Month_4(k).Text) + AllDays, 2)
                                Case 5
                                    Month_5(k).Text = FormatNumber(Val(Month_5(k).Text) + AllDays, 2)
                                Case 6
                                    Month_6(k).Text = FormatNumber(Val(Month_6(k).Text) + AllDays, 2)
                                Case 7
                                    Month_7(k).Text = FormatNumber(Val(Month_7(k).Text) + AllDays, 2)
                                Case 8
                                    Month_8(k).Text = FormatNumber(Val(Month_8(k).Text) + AllDays, 2)
                                Case 9
                                    Month_9(k).Text = FormatNumber(Val(Month_9(k).Text) + AllDays, 2)
                                Case 10
                                    Month_10(k).Text = FormatNumber(Val(Month_10(k).Text) + AllDays, 2)
                                Case 11
                                    Month_11(k).Text = FormatNumber(Val(Month_11(k).Text) + AllDays, 2)
                                Case 12
                                    Month_12(k).Text = FormatNumber(Val(Month_12(k).Text) + AllDays, 2)
                            End Select
                        End If


                    End If

                Next
                If ComboBox1.SelectedIndex = 0 Then
                    TotalMounths_1(i).Text = FormatNumber(AllMonths, 2)
                End If
                TotalMounths_2(i).Text = FormatNumber(AllMonths, 2)
                FederalWT = FederalWT + FormatNumber(AllMonths, 2)
            Next

            If ComboBox1.SelectedIndex = 0 Then
                TextBox33.Text = FormatNumber(FederalWT, 2)
            End If

            TextBox440.Text = FormatNumber(FederalWT, 2)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub
   
End Class
