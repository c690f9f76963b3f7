' Builds a yearly tax-liability schedule. GetTaxLiabilityForEmployee fills per-day wage buckets,
' and each day's tax is computed from them, summed into months and a year total, and written to
' the form's text boxes. The calculation reads the shared rates g_dblRateEmployeeSS,
' g_dblRateEmployeeMed and g_dblRateAddHiMed, plus g_Year. ComboBox1 decides whether day cells or
' monthly totals are filled. Three wage totals also go back to the caller through ByRef
' parameters.
Partial Class PR_943_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Receives the year total only when ComboBox1.SelectedIndex is 0.
    ''' </summary>
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The three ByRef totals are added to, never reset here, so a caller wanting fresh totals must
    ''' pass them in as zero.
    ''' </summary>
    Private Sub GetTaxLiability(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByRef dblTotalWagesToSSTax As Decimal, ByRef dblTotalWagesToMedTax As Decimal, ByRef dblTotalWagesToAddHiMedTax As Decimal)
        ' A bound of (12, 31) gives indices 0 to 12 and 0 to 31, so month m, day d sits at (m, d).
        ' Row 0 and column 0 are never read by the loops below.
        Dim arrWagesToTax(12, 31) As Decimal
        Dim arrWagesToEIC(12, 31) As Decimal
        Dim arrWagesToSSTax(12, 31) As Decimal
        Dim arrWagesToMedTax(12, 31) As Decimal
        Dim arrWagesToAddHiMedTax(12, 31) As Decimal

        Dim dblTaxToSS As Decimal
        Dim intMonth As Integer
        Dim intDays As Integer

        Dim datFirstDay_Temp As Date
        Dim dblTempFederal As Decimal

        Dim dblTotal As Decimal

        Dim dblTotalApply As Decimal
        Dim dblTotalPay As Decimal

        Dim Index As Integer

        Try
            GetTaxLiabilityForEmployee(datFirstDay, datLastDay, arrWagesToTax, arrWagesToEIC, arrWagesToSSTax, arrWagesToMedTax, arrWagesToAddHiMedTax, 2, True)
            dblTaxToSS = 0
            dblTotal = 0

            dblTotalApply = 0
            dblTotalPay = 0
            For intMonth = 1 To 12

                ' The monthly total restarts for each month. The ByRef wage totals and
                ' dblTotalApply keep running across months.
                dblTotal = 0

                For intDays = 1 To 31
                    Dim b_Check As Boolean

                    ' A day whose five buckets are all zero is skipped entirely, so it gets no
                    ' federal lookup, no cell update and no share of the totals.
                    b_Check = (arrWagesToTax(intMonth, intDays) <> 0) Or (arrWagesToEIC(intMonth, intDays) <> 0) Or (arrWagesToSSTax(intMonth, intDays) <> 0) Or (arrWagesToMedTax(intMonth, intDays) <> 0) Or (arrWagesToAddHiMedTax(intMonth, intDays) <> 0)
                    If b_Check Then
                        ' Val turns each day's Decimal into a Double before it is added back into
                        ' the Decimal total.
                        dblTotalWagesToSSTax = dblTotalWagesToSSTax + Val(arrWagesToSSTax(intMonth, intDays))
                        dblTotalWagesToMedTax = dblTotalWagesToMedTax + Val(arrWagesToMedTax(intMonth, intDays))
                        dblTotalWagesToAddHiMedTax = dblTotalWagesToAddHiMedTax + Val(arrWagesToAddHiMedTax(intMonth, intDays))

                        'SS partial
                        dblTaxToSS = (Math.Round(CDec(arrWagesToTax(intMonth, intDays)) * g_dblRateEmployeeSS, 2, MidpointRounding.AwayFromZero) + _
                                    Math.Round(CDec(arrWagesToSSTax(intMonth, intDays)) * g_dblRateEmployeeSS, 2, MidpointRounding.AwayFromZero) + _
                                    Math.Round(CDec(arrWagesToEIC(intMonth, intDays)) * g_dblRateEmployeeMed, 2, MidpointRounding.AwayFromZero) + _
                                    Math.Round(CDec(arrWagesToMedTax(intMonth, intDays)) * g_dblRateEmployeeMed, 2, MidpointRounding.AwayFromZero) + _
                                    Math.Round(CDec(arrWagesToAddHiMedTax(intMonth, intDays)) * g_dblRateAddHiMed, 2, MidpointRounding.AwayFromZero))


                        ' Each part of dblTaxToSS was rounded to cents before summing, so the day
                        ' can differ by a cent from rounding the sum once. This month-first string
                        ' is parsed in the invariant culture.
                        datFirstDay_Temp = Date.Parse(intMonth.ToString & "/" & intDays.ToString & "/" & g_Year.ToString, System.Globalization.CultureInfo.InvariantCulture)
                        ' Passing the same date as first and last day asks for federal withholding
                        ' on that single day only. That amount is added to the day's tax.
                        dblTempFederal = GetFederalDeductionAmount(datFirstDay_Temp, datFirstDay_Temp, PR_DeductionDefault._FederalWT, PR_EmployeeType._943)
                        ' FormatNumber rounds to two places and returns a string, which converts
                        ' back to Decimal. For example, 45.678 becomes 45.68.
                        dblTaxToSS = FormatNumber(dblTaxToSS + dblTempFederal, 2)

                        dblTotal = dblTotal + dblTaxToSS


                        ' With index 1, the day's tax is added to the number already shown in that
                        ' day's cell rather than replacing it. Running twice without clearing the
                        ' cells doubles them.
                        If ComboBox1.SelectedIndex = 1 Then  'Total Mounth Check  Oct 23, 2018


                            If intMonth = 1 Then
                                Month_1.Item(intDays).Text = FormatNumber(Val(Month_1.Item(intDays).Text) + dblTaxToSS, 2)

                            ElseIf intMonth = 2 Then
                                Month_2.Item(intDays).Text = FormatNumber(Val(Month_2.Item(intDays).Text) + dblTaxToSS, 2)
                            ElseIf intMonth = 3 Then
                                Month_3.Item(intDays).Text = FormatNumber(Val(Month_3.Item(intDays).Text) + dblTaxToSS, 2)
                            ElseIf intMonth = 4 Then
                                Month_4.Item(intDays).Text = FormatNumber(Val(Month_4.Item(intDays).Text) + dblTaxToSS, 2)
                            ElseIf intMonth = 5 Then
                                Month_5.Item(intDays).Text = FormatNumber(Val(Month_5.Item(intDays).Text) + dblTaxToSS, 2)
                            ElseIf intMonth = 6 Then
                                Month_6.Item(intDays).Text = FormatNumber(Val(Month_6.Item(intDays).Text) + dblTaxToSS, 2)
                            ElseIf intMonth = 7 Then
                                Month_7.Item(intDays).Text = FormatNumber(Val(Month_7.Item(intDays).Text) + dblTaxToSS, 2)
                            ElseIf intMonth = 8 Then
                                Month_8.Item(intDays).Text = FormatNumber(Val(Month_8.Item(intDays).Text) + dblTaxToSS, 2)
                            ElseIf intMonth = 9 Then
                                Month_9.Item(intDays).Text = FormatNumber(Val(Month_9.Item(intDays).Text) + dblTaxToSS, 2)
                            ElseIf intMonth = 10 Then
                                Month_10.Item(intDays).Text = FormatNumber(Val(Month_10.Item(intDays).Text) + dblTaxToSS, 2)
                            ElseIf intMonth = 11 Then
                                Month_11.Item(intDays).Text = FormatNumber(Val(Month_11.Item(intDays).Text) + dblTaxToSS, 2)
                            ElseIf intMonth = 12 Then
                                Month_12.Item(intDays).Text = FormatNumber(Val(Month_12.Item(intDays).Text) + dblTaxToSS, 2)
                            End If
                        End If


                    End If
                Next intDays

                ' Index 0 shows month totals in TotalMounths_1. TotalMounths_2 gets them in every
                ' mode.
                If ComboBox1.SelectedIndex = 0 Then   'Total Mounth Check  Oct 23, 2018
                    TotalMounths_1.Item(intMonth).Text = FormatNumber(dblTotal, 2)
                End If

                TotalMounths_2.Item(intMonth).Text = FormatNumber(dblTotal, 2)

                ' The year total is the sum of monthly totals, each first rounded to cents through
                ' a formatted string.
                dblTotalApply = dblTotalApply + CDbl(FormatNumber(dblTotal, 2))
            Next intMonth

            If ComboBox1.SelectedIndex = 0 Then   'Total Mounth Check
                TextBox33.Text = FormatNumber(dblTotalApply, 2)
            End If

            ' TextBox440 shows the year total in every mode. TextBox33 shows it only for index 0.
            TextBox440.Text = FormatNumber(dblTotalApply, 2)

        Catch ex As Exception
            ' Any exception, such as a day with wages that Date.Parse cannot build for g_Year,
            ' ends the whole pass here with only a message box. Cells already written keep their
            ' values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try


    End Sub
End Class
