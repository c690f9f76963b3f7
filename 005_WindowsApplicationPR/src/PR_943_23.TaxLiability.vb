' Builds a daily deposit liability schedule for one tax year from per-day wage, tip and
' additional-Medicare amounts and writes it into the form's text boxes. GetTaxLiability gets the
' per-day amounts from GetTaxLiabilityForEmployee. It turns each day into a deposit figure that
' includes that day's federal withholding from GetFederalDeductionAmount. It then rolls these up
' into monthly and yearly totals, which are shown on one or both sets of controls depending on
' ComboBox1.
Imports System.Data.SqlClient
Imports C1.Win.C1Input
Imports C1.Win.C1FlexGrid
Imports WELSANOR
Partial Class PR_943_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Receives the year total only when ComboBox1's first item is selected; TextBox440 always
    ''' receives it.
    ''' </summary>
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The three ByRef totals are only added to, never set to zero here, so a caller must pass
    ''' zeros to get totals for this run alone.
    ''' </summary>
    Private Sub GetTaxLiability(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByRef dblTotalWagesToSSTax As Decimal, _
                                ByRef dblTotalWagesToMedTax As Decimal, ByRef dblTotalWagesToAddHiMedTax As Decimal)

        ' Indexed by month and day; the loops read only 1 to 12 and 1 to 31, so row and column 0
        ' are never used.
        Dim SSWage(12, 31) As Decimal
        Dim SSTips(12, 31) As Decimal
        Dim MedWage(12, 31) As Decimal
        Dim MedTips(12, 31) As Decimal
        Dim AddHiMed(12, 31) As Decimal

        Dim datSearch As Date
        Dim dblTotal As Decimal
        Dim dblAmount As Decimal
        Dim dblSSDeposit As Decimal
        Dim dblFederalWT As Decimal

        Try

            ' The five arrays are passed to be filled for 943-type employees between the two dates
            ' before any of them is read.
            GetTaxLiabilityForEmployee(datFirstDay, datLastDay, SSWage, SSTips, MedWage, MedTips, AddHiMed, PR_EmployeeType._943, True)

            dblSSDeposit = 0
            dblTotal = 0
            dblAmount = 0
            dblFederalWT = 0

            For intMonth = 1 To 12
                dblTotal = 0
                For intDay = 1 To 31
                    ' Days where all five amounts are zero are skipped entirely, so they add
                    ' nothing to the totals or the text boxes.
                    If (SSWage(intMonth, intDay) = 0 And SSTips(intMonth, intDay) = 0 And MedWage(intMonth, intDay) = 0 And MedTips(intMonth, intDay) = 0 And AddHiMed(intMonth, intDay) = 0) Then Continue For
                    dblTotalWagesToSSTax += Val(MedWage(intMonth, intDay))
                    dblTotalWagesToMedTax += Val(MedTips(intMonth, intDay))
                    dblTotalWagesToAddHiMedTax += Val(AddHiMed(intMonth, intDay))
                    ' Each of the five products is rounded to cents on its own, away from zero,
                    ' before summing; a product of 12.345 counts as 12.35.
                    dblSSDeposit = (Math.Round(SSWage(intMonth, intDay) * g_dblRateEmployeeSS, 2, MidpointRounding.AwayFromZero) + _
                                    Math.Round(MedWage(intMonth, intDay) * g_dblRateEmployeeSS, 2, MidpointRounding.AwayFromZero) + _
                                    Math.Round(SSTips(intMonth, intDay) * g_dblRateEmployeeMed, 2, MidpointRounding.AwayFromZero) + _
                                    Math.Round(MedTips(intMonth, intDay) * g_dblRateEmployeeMed, 2, MidpointRounding.AwayFromZero) + _
                                    Math.Round(AddHiMed(intMonth, intDay) * g_dblRateAddHiMed, 2, MidpointRounding.AwayFromZero))
                    ' Built as month/day/year text and converted to Date; a string that is not a
                    ' valid date throws, and the Catch below shows it and stops the filling.
                    datSearch = Date.Parse(intMonth.ToString + "/" + intDay.ToString + "/" + g_Year.ToString, System.Globalization.CultureInfo.InvariantCulture)
                    ' The same date is passed as both start and end, so only that single day's
                    ' federal withholding is added.
                    dblFederalWT = GetFederalDeductionAmount(datSearch, datSearch, PR_DeductionDefault._FederalWT, PR_EmployeeType._943)

                    dblSSDeposit = FormatNumber(dblSSDeposit + dblFederalWT, 2)
                    dblTotal += dblSSDeposit

                    If ComboBox1.SelectedIndex = 0 Then
                        Select Case intMonth
                            Case 1 : Month_1(intDay).Text = FormatNumber(Val(Month_1(intDay).Text) + dblSSDeposit, 2)
                            Case 2 : Month_2(intDay).Text = FormatNumber(Val(Month_2(intDay).Text) + dblSSDeposit, 2)
                            Case 3 : Month_3(intDay).Text = FormatNumber(Val(Month_3(intDay).Text) + dblSSDeposit, 2)
                            Case 4 : Month_4(intDay).Text = FormatNumber(Val(Month_4(intDay).Text) + dblSSDeposit, 2)
                            Case 5 : Month_5(intDay).Text = FormatNumber(Val(Month_5(intDay).Text) + dblSSDeposit, 2)
                            Case 6 : Month_6(intDay).Text = FormatNumber(Val(Month_6(intDay).Text) + dblSSDeposit, 2)
                            Case 7 : Month_7(intDay).Text = FormatNumber(Val(Month_7(intDay).Text) + dblSSDeposit, 2)
                            Case 8 : Month_8(intDay).Text = FormatNumber(Val(Month_8(intDay).Text) + dblSSDeposit, 2)
                            Case 9 : Month_9(intDay).Text = FormatNumber(Val(Month_9(intDay).Text) + dblSSDeposit, 2)
                            Case 10 : Month_10(intDay).Text = FormatNumber(Val(Month_10(intDay).Text) + dblSSDeposit, 2)
                            Case 11 : Month_11(intDay).Text = FormatNumber(Val(Month_11(intDay).Text) + dblSSDeposit, 2)
                            Case 12 : Month_12(intDay).Text = FormatNumber(Val(Month_12(intDay).Text) + dblSSDeposit, 2)
                        End Select
                    End If
                Next

                ' dblTotal is reset at the start of each month, so this is the sum of that month's
                ' rounded daily deposits.
                If ComboBox1.SelectedIndex = 0 Then TotalMounths_1(intMonth).Text = FormatNumber(dblTotal, 2)
                TotalMounths_2(intMonth).Text = FormatNumber(dblTotal, 2)
                ' The year total is the sum of the monthly totals, each already rounded to two
                ' places.
                dblAmount += FormatNumber(dblTotal, 2)
            Next
            If ComboBox1.SelectedIndex = 0 Then TextBox33.Text = FormatNumber(dblAmount, 2)
            TextBox440.Text = FormatNumber(dblAmount, 2)

        Catch ex As Exception
            ' Any exception stops the filling at that point, so controls and ByRef totals may
            ' already hold partial results.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

End Class
