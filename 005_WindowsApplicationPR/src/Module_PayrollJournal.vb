Imports C1.C1Preview
Imports C1.C1Preview.RenderStyle
Imports System.Data.SqlClient

Partial Module Module_PayrollJournal

    ''' <summary>
    ''' Fills one state section of the journal for California. Several totals are read back from
    ''' cell text filled earlier, so rows must be written in the order shown.
    ''' </summary>
    Friend Sub JournalReportStateWithholding_CA(ByRef subjtable3 As C1.C1Preview.RenderTable, ByVal htTaxDepositAmounts As Hashtable, ByVal intYear As Integer, ByVal datDate1 As Date, ByVal datDate2 As Date, ByVal strState As String, ByVal dblStateWithholdingAmount As Decimal, ByVal dblSAUXRate As Decimal, ByVal dblSOtherSubjectWages As Decimal, ByVal dblSUIRate As Decimal, ByVal dblSUISubjectWages As Decimal, ByVal dblSOtherRate As Decimal)

        'California state specific components in report
        subjtable3.Cells(0, 0).Text = $"{strState} " & "Withholding"
        subjtable3.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Near
        subjtable3.Cells(0, 2).Text = "Amount"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Far

        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray
        subjtable3.Cells(1, 0).Text = "CA SDI/UI Withholding"
        subjtable3.Cells(1, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        subjtable3.Cells(2, 0).Text = $"CA SDI/UI Employer Contributions {dblSOtherRate}% on "
        ' The rate is a percentage, so 1.2 on 50,000.00 of subject wages shows 600.00.
        subjtable3.Cells(2, 2).Text = FormatNumber((dblSOtherSubjectWages * dblSOtherRate) / 100, 2).ToString
        subjtable3.Cells(3, 0).Text = "Total Withholding"
        subjtable3.Rows(3).Style.FontBold = True
        ' Adds the unrounded withholding to the contribution already rounded to two places in row
        ' 2.
        subjtable3.Cells(3, 2).Text = FormatNumber(Convert.ToDouble(dblStateWithholdingAmount) + Double.Parse(subjtable3.Cells(2, 2).Text), 2).ToString
        subjtable3.Cells(4, 0).Text = "CA SDI/UI Withholding Remitted"
        subjtable3.Cells(4, 2).Text = FormatNumber(htTaxDepositAmounts(3), 2)
        subjtable3.Cells(5, 0).Text = "CA SDI/UI Withholding Due"
        subjtable3.Cells(5, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(3, 2).Text) - Double.Parse(subjtable3.Cells(4, 2).Text), 2).ToString
        subjtable3.Rows(5).Style.FontBold = True

        subjtable3.Cells(6, 0).Text = $"CA SDI/UI Employer Contributions"

        subjtable3.Cells(7, 0).Text = $"SUI Company Contribution Rate {dblSUIRate}% on "
        ' ETT uses the same SUI subject wages as the line above, only with its own rate.
        subjtable3.Cells(7, 2).Text = FormatNumber(Decimal.Divide(dblSUISubjectWages * dblSUIRate, 100), 2).ToString
        subjtable3.Cells(8, 0).Text = $"ETT Company Contribution Rate {dblSAUXRate}% on "
        subjtable3.Cells(8, 2).Text = FormatNumber(Decimal.Divide(dblSUISubjectWages * dblSAUXRate, 100), 2).ToString
        subjtable3.Cells(9, 0).Text = "Total Employer Contributions"
        ' Sums the two displayed, rounded amounts, so the total always matches the lines printed
        ' above it.
        subjtable3.Cells(9, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(7, 2).Text) + Double.Parse(subjtable3.Cells(8, 2).Text), 2).ToString
        subjtable3.Rows(9).Style.FontBold = True

        ' A zero in slot 9 keeps the plain layout. Any other value adds an ETT row, which moves
        ' the grand total from row 12 to row 13.
        If htTaxDepositAmounts(9) = 0 Then

            subjtable3.Cells(10, 0).Text = $"Company Contributions Paid"
            ' California adds slots 4 and 5 together as the contributions paid. The other two
            ' states read only slot 4.
            subjtable3.Cells(10, 2).Text = FormatNumber((htTaxDepositAmounts(4) + htTaxDepositAmounts(5)), 2)
            subjtable3.Cells(11, 0).Text = $"Company Contributions Due"
            ' Due is the total less the amount paid, and it turns negative when more was paid than
            ' owed.
            subjtable3.Cells(11, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(9, 2).Text) - Double.Parse(subjtable3.Cells(10, 2).Text), 2).ToString
            subjtable3.Rows(11).Style.FontBold = True
            subjtable3.Cells(12, 0).Text = $"Total Due To Employment Development {strState}"
            subjtable3.Cells(12, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(5, 2).Text) + Double.Parse(subjtable3.Cells(11, 2).Text), 2).ToString
            subjtable3.Rows(12).Style.FontBold = True
        Else

            subjtable3.Cells(10, 0).Text = $"Company Contributions Paid"
            subjtable3.Cells(10, 2).Text = FormatNumber((htTaxDepositAmounts(4) + htTaxDepositAmounts(5)), 2)
            subjtable3.Cells(11, 0).Text = $"Company Contributions Due"
            subjtable3.Cells(11, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(9, 2).Text) - Double.Parse(subjtable3.Cells(10, 2).Text), 2).ToString
            subjtable3.Rows(11).Style.FontBold = True
            subjtable3.Cells(12, 0).Text = $"ETT Company Contribution"
            subjtable3.Cells(12, 2).Text = FormatNumber(htTaxDepositAmounts(9), 2)
            subjtable3.Cells(13, 0).Text = $"Total Due To Employment Development {strState}"
            ' The slot 9 amount is subtracted from the combined due. With 100.00 withholding due,
            ' 40.00 contributions due and 15.00 in slot 9, the total is 125.00.
            subjtable3.Cells(13, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(5, 2).Text) + Double.Parse(subjtable3.Cells(11, 2).Text) - Double.Parse(subjtable3.Cells(12, 2).Text), 2).ToString
            subjtable3.Rows(13).Style.FontBold = True
        End If

    End Sub

    ''' <summary>
    ''' Builds the Hawaii section. Its row positions match California's plain layout, but only slot
    ''' 4 counts as contributions paid.
    ''' </summary>
    Friend Sub JournalReportStateWithholding_HI(ByRef subjtable3 As C1.C1Preview.RenderTable, ByVal htTaxDepositAmounts As Hashtable, ByVal intYear As Integer, ByVal datDate1 As Date, ByVal datDate2 As Date, ByVal strState As String, ByVal dblStateWithholdingAmount As Decimal, ByVal dblStateOtherAmount As Decimal, ByVal dblSAUXRate As Decimal, ByVal dblSUIRate As Decimal, ByVal dblSUISubjectWages As Decimal, ByVal dblSOtherRate As Decimal)

        'Hawaii state specific components in report
        subjtable3.Cells(0, 0).Text = $"{strState} " & "Withholding"
        subjtable3.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Near
        subjtable3.Cells(0, 2).Text = "Amount"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Far

        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray
        subjtable3.Cells(1, 0).Text = "Hawaii Withholding"
        subjtable3.Cells(1, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        subjtable3.Cells(2, 0).Text = "Hawaii Nonresident Withholding"
        subjtable3.Cells(2, 2).Text = FormatNumber(dblStateOtherAmount, 2).ToString
        subjtable3.Cells(3, 0).Text = "Total Withholding Due Quarterly"
        subjtable3.Rows(3).Style.FontBold = True
        ' Row 3 adds the withholding to the nonresident amount parsed from row 2. If row 2 is
        ' moved or left empty, this parse breaks.
        subjtable3.Cells(3, 2).Text = FormatNumber(Convert.ToDouble(dblStateWithholdingAmount) + Double.Parse(subjtable3.Cells(2, 2).Text), 2).ToString

        subjtable3.Cells(4, 0).Text = "Hawaii Withholding Remitted"
        subjtable3.Cells(4, 2).Text = FormatNumber(htTaxDepositAmounts(3), 2)
        subjtable3.Cells(5, 0).Text = "Hawaii Withholding Due"
        ' Withholding due is the quarterly total less the amount in slot 3.
        subjtable3.Cells(5, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(3, 2).Text) - Double.Parse(subjtable3.Cells(4, 2).Text), 2).ToString
        subjtable3.Rows(5).Style.FontBold = True

        subjtable3.Cells(6, 0).Text = $"Hawaii Employer Contributions"
        subjtable3.Cells(7, 0).Text = $"SUI Company Contribution Rate {dblSUIRate}% on "
        subjtable3.Cells(7, 2).Text = FormatNumber(Decimal.Divide(dblSUISubjectWages * dblSUIRate, 100), 2).ToString
        subjtable3.Cells(8, 0).Text = $"ETT Company Contribution Rate {dblSAUXRate}% on "
        subjtable3.Cells(8, 2).Text = FormatNumber(Decimal.Divide(dblSUISubjectWages * dblSAUXRate, 100), 2).ToString
        subjtable3.Cells(9, 0).Text = "Total Employer UI/ETT Contributions"
        subjtable3.Cells(9, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(7, 2).Text) + Double.Parse(subjtable3.Cells(8, 2).Text), 2).ToString
        subjtable3.Rows(9).Style.FontBold = True

        subjtable3.Cells(10, 0).Text = $"Company Contributions Paid"
        ' Unlike California, slot 5 is left out here.
        subjtable3.Cells(10, 2).Text = FormatNumber(htTaxDepositAmounts(4), 2)
        subjtable3.Cells(11, 0).Text = $"Company Contributions Due"
        subjtable3.Cells(11, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(9, 2).Text) - Double.Parse(subjtable3.Cells(10, 2).Text), 2).ToString
        subjtable3.Rows(11).Style.FontBold = True

        subjtable3.Cells(12, 0).Text = $"Total Due To Employment Development {strState}"
        subjtable3.Cells(12, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(5, 2).Text) + Double.Parse(subjtable3.Cells(11, 2).Text), 2).ToString
        subjtable3.Rows(12).Style.FontBold = True

    End Sub

    ''' <summary>
    ''' Builds the New Jersey section. It has no second withholding line, so every row sits one
    ''' place higher than in the other two states.
    ''' </summary>
    Friend Sub JournalReportStateWithholding_NJ(ByRef subjtable3 As C1.C1Preview.RenderTable, ByVal htTaxDepositAmounts As Hashtable, ByVal intYear As Integer, ByVal datDate1 As Date, ByVal datDate2 As Date, ByVal strState As String, ByVal dblStateWithholdingAmount As Decimal, ByVal dblSOtherRate As Decimal, ByVal dblSOtherSubjectWages As Decimal, ByVal dblSUIRate As Decimal, ByVal dblSUISubjectWages As Decimal, ByVal dblSAUXRate1 As Decimal, ByVal dblSAUXRate2 As Decimal)

        'New Jersey state specific components in report
        subjtable3.Cells(0, 0).Text = $"{strState} " & "Withholding"
        subjtable3.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Near

        subjtable3.Cells(0, 2).Text = "Amount"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Far

        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray

        subjtable3.Cells(1, 0).Text = "NJ Net Withholding"
        subjtable3.Cells(1, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        subjtable3.Cells(2, 0).Text = "NJ Total Withholding"
        subjtable3.Rows(2).Style.FontBold = True
        ' There is only one withholding component, so the total repeats the net amount on row 1.
        subjtable3.Cells(2, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        subjtable3.Cells(3, 0).Text = "NJ SWT Withholding Remitted"
        subjtable3.Cells(3, 2).Text = FormatNumber(htTaxDepositAmounts(3), 2)
        subjtable3.Cells(4, 0).Text = "NJ SWT Withholding Due"
        ' Due is the total on row 2 less the amount in slot 3.
        subjtable3.Cells(4, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(2, 2).Text) - Double.Parse(subjtable3.Cells(3, 2).Text), 2).ToString
        subjtable3.Rows(4).Style.FontBold = True

        subjtable3.Cells(5, 0).Text = $"NJ Employer Contributions"
        subjtable3.Cells(6, 0).Text = $"SUI Company Contribution Rate {dblSUIRate}% on "
        subjtable3.Cells(6, 2).Text = FormatNumber(Decimal.Divide(dblSUISubjectWages * dblSUIRate, 100), 2).ToString
        subjtable3.Cells(7, 0).Text = $"FLI Company Contribution Rate {dblSAUXRate1}% on "
        ' FLI and WFD are both taken on the SUI subject wages, each at its own rate.
        subjtable3.Cells(7, 2).Text = FormatNumber(Decimal.Divide(dblSUISubjectWages * dblSAUXRate1, 100), 2).ToString
        subjtable3.Cells(8, 0).Text = $"WFD Company Contribution Rate {dblSAUXRate2}% on "
        subjtable3.Cells(8, 2).Text = FormatNumber(Decimal.Divide(dblSUISubjectWages * dblSAUXRate2, 100), 2).ToString
        subjtable3.Cells(9, 0).Text = $" Other Contributions Rate {dblSOtherRate}% on "
        ' This line is the only one that uses the separate other subject wages.
        subjtable3.Cells(9, 2).Text = FormatNumber(Decimal.Divide(dblSOtherSubjectWages * dblSOtherRate, 100), 2).ToString
        subjtable3.Cells(10, 0).Text = "Total Employer Contributions"
        ' Adds the four displayed amounts from rows 6 to 9. If a contribution row is added, it has
        ' to be added to this sum as well.
        subjtable3.Cells(10, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(6, 2).Text) + Double.Parse(subjtable3.Cells(7, 2).Text) + Double.Parse(subjtable3.Cells(8, 2).Text) + Double.Parse(subjtable3.Cells(9, 2).Text), 2).ToString
        subjtable3.Rows(10).Style.FontBold = True

        subjtable3.Cells(11, 0).Text = $"Company Contributions Paid"
        subjtable3.Cells(11, 2).Text = FormatNumber(htTaxDepositAmounts(4), 2)
        subjtable3.Cells(12, 0).Text = $"Company Contributions Due"
        subjtable3.Cells(12, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(10, 2).Text) - Double.Parse(subjtable3.Cells(11, 2).Text), 2).ToString
        subjtable3.Rows(12).Style.FontBold = True

        subjtable3.Cells(13, 0).Text = $"Total Due To Employment Development {strState}"
        ' Combines withholding due from row 4 with contributions due from row 12. Both are
        ' re-parsed from their two-place text.
        subjtable3.Cells(13, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(4, 2).Text) + Double.Parse(subjtable3.Cells(12, 2).Text), 2).ToString
        subjtable3.Rows(13).Style.FontBold = True

    End Sub

End Module
