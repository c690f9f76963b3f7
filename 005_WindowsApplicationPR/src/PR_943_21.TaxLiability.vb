' Builds a yearly tax-liability schedule from per-day wage and tip amounts and shows it on the
' form. GetTaxLiability first has GetTaxLiabilityForEmployee fill five 12-by-31 arrays. It then
' walks each day, taxes the five amounts at the rates held in Utility, adds that day's federal
' withholding, and writes day boxes, monthly totals and a grand total. Wage totals go back to the
' caller through ByRef parameters. The ComboBox1 selection decides whether the first set of boxes
' is written as well as the second.
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlServerCe
Imports WELSANOR


Partial Friend Class PR_943_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox



    ''' <summary>
    ''' The three ByRef totals are only added to and never reset here, so a caller that passes
    ''' nonzero values gets them carried into the result.
    ''' </summary>
    Private Sub GetTaxLiability(ByVal datFirstDay As Date, ByVal datLastDay As Date,
                 ByRef dblTotalWagesToSSTax As Decimal, ByRef dblTotalWagesToMedTax As Decimal,
                 ByRef dblTotalWagesToAddHiMedTax As Decimal)
        ' Each array is indexed (month, day) from 1; row and column 0 exist but the loops below
        ' never read them.
        Dim dblEmployeeWagesToSSTax(12, 31) As Decimal
        Dim dblEmployeeWagesToMedTax(12, 31) As Decimal
        Dim dblEmployeeWagesToHiMedTax(12, 31) As Decimal
        Dim dblEmployeeTips(12, 31) As Decimal
        Dim dblEmployeeCheckedTips(12, 31) As Decimal
        Dim FedLiab As Decimal
        Dim dtDateForTaxWork As Date
        Dim intMonth As Integer
        Dim intDay As Integer
        Dim dblMonthTotal As Decimal
        Dim dblAccumFedLiab As Decimal
        Dim dblDayTot As Decimal

        Try
            ' Fills all five arrays by reference for the period; the loop below relies on them
            ' being complete before it starts.
            GetTaxLiabilityForEmployee(datFirstDay, datLastDay, dblEmployeeTips, dblEmployeeCheckedTips,
                                                  dblEmployeeWagesToSSTax, dblEmployeeWagesToMedTax, dblEmployeeWagesToHiMedTax, 2, True)

            FedLiab = 0
            dblMonthTotal = 0
            dblAccumFedLiab = 0
            dblDayTot = 0
            For intMonth = 1 To 12

                dblMonthTotal = 0

                For intDay = 1 To 31
                    ' Days whose five amounts are all zero are skipped entirely, so no date is
                    ' parsed for them; 30 February is never built unless it holds an amount.
                    If (dblEmployeeWagesToSSTax(intMonth, intDay) <> 0 Or dblEmployeeWagesToMedTax(intMonth, intDay) <> 0 _
                    Or dblEmployeeWagesToHiMedTax(intMonth, intDay) <> 0 Or dblEmployeeTips(intMonth, intDay) <> 0 _
                    Or dblEmployeeCheckedTips(intMonth, intDay) <> 0) Then

                        dblTotalWagesToSSTax += Val(dblEmployeeWagesToSSTax(intMonth, intDay))
                        dblTotalWagesToMedTax += Val(dblEmployeeWagesToMedTax(intMonth, intDay))
                        dblTotalWagesToAddHiMedTax += Val(dblEmployeeWagesToHiMedTax(intMonth, intDay))
                        ' Each of the five products is rounded to cents on its own, away from
                        ' zero, before summing; with a rate of 0.05, wages of 10.10 give 0.505,
                        ' which becomes 0.51 rather than 0.50.
                        FedLiab = CDec(Math.Round(CDec(dblEmployeeTips(intMonth, intDay)) _
                                                    * Utility.g_dblRateEmployeeSS, 2, MidpointRounding.AwayFromZero) _
                                             + Math.Round(CDec(dblEmployeeWagesToSSTax(intMonth, intDay)) _
                                               * Utility.g_dblRateEmployeeSS, 2, MidpointRounding.AwayFromZero) _
                                             + Math.Round(CDec(dblEmployeeCheckedTips(intMonth, intDay)) _
                                                 * Utility.g_dblRateEmployeeMed, 2, MidpointRounding.AwayFromZero) _
                                             + Math.Round(CDec(dblEmployeeWagesToMedTax(intMonth, intDay)) _
                                               * Utility.g_dblRateEmployeeMed, 2, MidpointRounding.AwayFromZero) _
                                             + Math.Round(CDec(dblEmployeeWagesToHiMedTax(intMonth, intDay)) _
                                                 * Utility.g_dblRateAddHiMed, 2, MidpointRounding.AwayFromZero))

                        ' This month-first string is read in the invariant culture, whatever the
                        ' machine's culture.
                        dtDateForTaxWork = Date.Parse(intMonth.ToString & "/" & intDay.ToString & "/" & Utility.g_Year.ToString, System.Globalization.CultureInfo.InvariantCulture)

                        ' The same date is passed as start and end so only that one day's
                        ' withholding is returned.
                        dblDayTot = GetFederalDeductionAmount(dtDateForTaxWork, dtDateForTaxWork, _
                                                               PR_DeductionDefault._FederalWT, PR_EmployeeType._943)

                        ' Rounds the day's liability to two places through a formatted string
                        ' before it joins the month total.
                        FedLiab = CDec(FormatNumber((FedLiab + dblDayTot), 2))

                        dblMonthTotal += FedLiab

                        ' Each day box adds FedLiab to the number it already shows, so the boxes
                        ' must start empty or zero for the figure to be that day's alone.
                        If ComboBox1.SelectedIndex = 0 Then


                            ' Picks the day-box array for the month; every case does the same
                            ' addition.
                            Select Case intMonth
                                Case 1
                                    Month_1(intDay).Text = FormatNumber(Val(Month_1(intDay).Text) + FedLiab, 2)

                                Case 2
                                    Month_2(intDay).Text = FormatNumber(Val(Month_2(intDay).Text) + FedLiab, 2)

                                Case 3
                                    Month_3(intDay).Text = FormatNumber(Val(Month_3(intDay).Text) + FedLiab, 2)

                                Case 4
                                    Month_4(intDay).Text = FormatNumber(Val(Month_4(intDay).Text) + FedLiab, 2)

                                Case 5
                                    Month_5(intDay).Text = FormatNumber(Val(Month_5(intDay).Text) + FedLiab, 2)

                                Case 6
                                    Month_6(intDay).Text = FormatNumber(Val(Month_6(intDay).Text) + FedLiab, 2)

                                Case 7
                                    Month_7(intDay).Text = FormatNumber(Val(Month_7(intDay).Text) + FedLiab, 2)

                                Case 8
                                    Month_8(intDay).Text = FormatNumber(Val(Month_8(intDay).Text) + FedLiab, 2)

                                Case 9
                                    Month_9(intDay).Text = FormatNumber(Val(Month_9(intDay).Text) + FedLiab, 2)

                                Case 10
                                    Month_10(intDay).Text = FormatNumber(Val(Month_10(intDay).Text) + FedLiab, 2)

                                Case 11
                                    Month_11(intDay).Text = FormatNumber(Val(Month_11(intDay).Text) + FedLiab, 2)

                                Case 12
                                    Month_12(intDay).Text = FormatNumber(Val(Month_12(intDay).Text) + FedLiab, 2)

                            End Select

                        End If

                    End If
                Next

                ' The first monthly total row is written only for selection index 0.
                If Me.ComboBox1.SelectedIndex = 0 Then
                    TotalMounths_1(intMonth).text = FormatNumber(dblMonthTotal, 2)
                End If
                ' The second monthly total row is written whatever the selection.
                TotalMounths_2(intMonth).text = FormatNumber(dblMonthTotal, 2)
                ' The month total is added as its two-place formatted value, converted back to a
                ' number implicitly.
                dblAccumFedLiab += FormatNumber(dblMonthTotal, 2)
            Next
            If ComboBox1.SelectedIndex = 0 Then
                Me.TextBox33.Text = FormatNumber(dblAccumFedLiab, 2)
            End If
            ' TextBox440 always receives the grand total, while TextBox33 above is written only
            ' for index 0.
            Me.TextBox440.Text = FormatNumber(dblAccumFedLiab, 2)

        Catch excError As Exception
            ' Any failure shows its message and returns, leaving boxes already written and ByRef
            ' totals already added as they are.
            MsgBox(excError.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub



End Class
