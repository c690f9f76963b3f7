' Computes a form's yearly employer tax liability, broken out by day and month. A helper fills
' per-day wage arrays, then each day with wages gets a liability from the global rates plus that
' day's federal withholding. The method also accumulates three wage totals into its ByRef
' arguments. ComboBox1's selected index chooses which text boxes are written: a per-day grid
' (Month_1 to Month_12) at index 1, or monthly totals plus TextBox33 at index 0. TotalMounths_2
' and TextBox440 are written in both modes.
Imports C1.Win.C1Input
Imports C1.Win.C1Command
Imports System.Data.SqlServerCe

Partial Class PR_943_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' The three ByRef totals are only added to, never reset here, so the caller must zero them
    ''' before calling.
    ''' </summary>
    Private Sub GetTaxLiability(ByVal datFirstDay As DateTime,
                                ByVal datLastDay As DateTime,
                            ByRef dblTotalWagesToSSTax As Decimal,
                            ByRef dblTotalWagesToMedTax As Decimal,
                            ByRef dblTotalWagesToAddHiMedTax As Decimal)
        'Compute the tax liability (also adjusted).
        Dim dblWagesR(12, 31) As Decimal
        ' These arrays run 0 to 12 by 0 to 31, but only indices from 1 are read, as month by day
        ' of month.
        Dim dblWagesS(12, 31) As Decimal
        Dim dblWagesM(12, 31) As Decimal
        Dim dblWagesA(12, 31) As Decimal
        Dim dblTaxableWages(12, 31) As Decimal
        Dim dblTotalTaxForThisRead As Decimal
        Dim dblTaxLiabForMonth As Decimal
        Dim dblTotalAdjToTaxLiabForQtr As Decimal
        Dim dblFederalTaxWithHold As Decimal
        Dim n As Integer
        Dim i As Integer
        Dim dateOfDay As Date
        Try
            ' Fills all five arrays for the period; the 2 and True are passed unchanged to the
            ' helper.
            Module_Calculation.GetTaxLiabilityForEmployee(datFirstDay, datLastDay, dblWagesR, dblWagesS, dblWagesM, dblWagesA, dblTaxableWages, 2, True)

            dblTaxLiabForMonth = 0
            dblTotalTaxForThisRead = 0
            dblTotalAdjToTaxLiabForQtr = 0
            dblFederalTaxWithHold = 0
            For n = 1 To 12

                dblTotalTaxForThisRead = 0
                For i = 1 To 31
                    ' Days with no wages of any kind are skipped, so no date is built and no
                    ' withholding is looked up for them.
                    If dblWagesR(n, i) <> 0 Or dblWagesS(n, i) <> 0 _
                    Or dblWagesM(n, i) <> 0 Or dblWagesA(n, i) <> 0 _
                    Or dblTaxableWages(n, i) <> 0 Then

                        ' The social security total is taken from the M array, the Medicare total
                        ' from the A array and the additional Medicare total from the
                        ' taxable-wages array.
                        dblTotalWagesToSSTax = dblTotalWagesToSSTax + Val(dblWagesM(n, i))
                        dblTotalWagesToMedTax = dblTotalWagesToMedTax + Val(dblWagesA(n, i))
                        dblTotalWagesToAddHiMedTax = dblTotalWagesToAddHiMedTax + Val(dblTaxableWages(n, i))

                        ' For example, with R = 1000, other arrays 0 and a social security rate of
                        ' 0.062, this gives 62; with 50 of withholding the day's liability becomes
                        ' 112.00.
                        dblTaxLiabForMonth = dblWagesR(n, i) * g_dblRateEmployeeSS + _
                                             dblWagesM(n, i) * g_dblRateEmployeeSS + _
                                             dblWagesS(n, i) * g_dblRateEmployeeMed + _
                                             dblWagesA(n, i) * g_dblRateEmployeeMed + _
                                             dblTaxableWages(n, i) * g_dblRateAddHiMed

                        ' Builds a "month.day.year" string from g_Year and parses it with the
                        ' invariant culture, so withholding is looked up for that single day.
                        dateOfDay = Date.Parse(n.ToString + "." + i.ToString + "." + g_Year.ToString, System.Globalization.CultureInfo.InvariantCulture)
                        dblFederalTaxWithHold = GetFederalDeductionAmount(dateOfDay, dateOfDay, PR_DeductionDefault._FederalWT, PR_EmployeeType._943)
                        ' Each day is rounded to cents before it is summed, so a month total is
                        ' the sum of rounded days.
                        dblTaxLiabForMonth = FormatNumber(dblTaxLiabForMonth + dblFederalTaxWithHold, 2)
                        dblTotalTaxForThisRead = dblTotalTaxForThisRead + dblTaxLiabForMonth

                        If ComboBox1.SelectedIndex = 1 Then
                            Select Case n
                                Case 1
                                    ' Adds to whatever the box already shows, so calling again
                                    ' without clearing the grid doubles the figures.
                                    Month_1(i).Text = FormatNumber(Val(Month_1(i).Text) + dblTaxLiabForMonth, 2)
                                Case 2
                                    Month_2(i).Text = FormatNumber(Val(Month_2(i).Text) + dblTaxLiabForMonth, 2)
                                Case 3
                                    Month_3(i).Text = FormatNumber(Val(Month_3(i).Text) + dblTaxLiabForMonth, 2)
                                Case 4
                                    Month_4(i).Text = FormatNumber(Val(Month_4(i).Text) + dblTaxLiabForMonth, 2)
                                Case 5
                                    Month_5(i).Text = FormatNumber(Val(Month_5(i).Text) + dblTaxLiabForMonth, 2)
                                Case 6
                                    Month_6(i).Text = FormatNumber(Val(Month_6(i).Text) + dblTaxLiabForMonth, 2)
                                Case 7
                                    Month_7(i).Text = FormatNumber(Val(Month_7(i).Text) + dblTaxLiabForMonth, 2)
                                Case 8
                                    Month_8(i).Text = FormatNumber(Val(Month_8(i).Text) + dblTaxLiabForMonth, 2)
                                Case 9
                                    Month_9(i).Text = FormatNumber(Val(Month_9(i).Text) + dblTaxLiabForMonth, 2)
                                Case 10
                                    Month_10(i).Text = FormatNumber(Val(Month_10(i).Text) + dblTaxLiabForMonth, 2)
                                Case 11
                                    Month_11(i).Text = FormatNumber(Val(Month_11(i).Text) + dblTaxLiabForMonth, 2)
                                Case 12
                                    Month_12(i).Text = FormatNumber(Val(Month_12(i).Text) + dblTaxLiabForMonth, 2)

                            End Select
                        End If
                    End If
                Next i

                If ComboBox1.SelectedIndex = 0 Then TotalMounths_1(n).Text = FormatNumber(dblTotalTaxForThisRead, 2)
                TotalMounths_2(n).Text = FormatNumber(dblTotalTaxForThisRead, 2)
                ' The period total is summed from monthly totals rounded to cents.
                dblTotalAdjToTaxLiabForQtr = dblTotalAdjToTaxLiabForQtr + FormatNumber(dblTotalTaxForThisRead, 2)
            Next n

            If ComboBox1.SelectedIndex = 0 Then
                TextBox33.Text = FormatNumber(dblTotalAdjToTaxLiabForQtr, 2)
            End If
            TextBox440.Text = FormatNumber(dblTotalAdjToTaxLiabForQtr, 2)
        Catch ex As Exception
            ' Any failure, including a bad date parse, ends the loop with a message, leaving the
            ' ByRef totals and text boxes partly updated.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

End Class
