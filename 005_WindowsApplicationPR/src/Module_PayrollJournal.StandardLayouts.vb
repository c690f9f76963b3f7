' Fills a caller-supplied C1 RenderTable with the state withholding and unemployment tax accrual
' section of the payroll journal, with one Sub per layout. There is a plain layout, two layouts
' that add a second wage-based tax row beside SUI, and one layout with unemployment rows only.
' Each Sub writes a bold gray header in row 0, then moves a row counter l down the table, putting
' labels in column 0 and two-decimal amounts in column 2. Deposits already made are read from the
' hashtable by TaxAccountProperty key. Subtotals, balances and grand totals are parsed back from
' the text of earlier cells rather than recomputed from the inputs, so each row must be written
' before any row that reads it, and the fixed row indices tie the totals to this exact row order.
Imports C1.C1Preview

Partial Module Module_PayrollJournal

    ''' <summary>
    ''' Single unemployment tax row. Rows 1-4 hold the withholding accrual, payments and balance,
    ''' rows 5-9 the unemployment accrual, payments and balance, and row 10 the grand total.
    ''' Example: withholding 1,000.00 with 600.00 deposited leaves 400.00 in row 4. Wages of 50,000
    ''' at 2.7 give 1,350.00, and less 1,000.00 paid that leaves 350.00 in row 9, so row 10 shows
    ''' 750.00.
    ''' </summary>
    Friend Sub JournalReportStateWithholding_STD(ByRef subjtable3 As RenderTable,
                                                                  ByVal htTaxDepositAmounts As Hashtable,
                                                                  ByVal intYear As Integer,
                                                                  ByVal datDate1 As Date,
                                                                  ByVal datDate2 As Date,
                                                                  ByVal strState As String,
                                                                  ByVal dblStateWithholdingAmount As Decimal,
                                                                  ByVal dblSUIRate As Decimal,
                                                                  ByVal dblSUISubjectWages As Decimal)

        'State Withholding and UI

        subjtable3.Cells(0, 0).Text = "STATE " & strState & " WITHHOLDING TAX AND UNEMPLOYMENT INSURANCE TAX ACCRUED"
        subjtable3.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Near
        subjtable3.Cells(0, 2).Text = "DEBIT"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Far
        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray

        ' l is the next row to write and is advanced after each row, so the relative reads l - 1
        ' and l - 2 point at the rows just written.
        Dim l As Integer = 1

        subjtable3.Cells(l, 0).Text = "Payroll Tax Expense - State of " & strState & " Withholding"
        subjtable3.Cells(l, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        l = l + 1

        subjtable3.Cells(l, 0).Text = "         To record accrued state withholding tax for the current quarter"
        ' Rows(2) is a fixed index rather than l, but l is 2 here, so the bold lands on this same
        ' row.
        subjtable3.Rows(2).Style.FontBold = True
        subjtable3.Cells(l, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        l = l + 1

        'current payments:
        subjtable3.Cells(l, 0).Text = "         Less current payments"
        ' Amount already deposited for state withholding, looked up in the hashtable by its
        ' TaxAccountProperty key.
        subjtable3.Cells(l, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.State_Withholding), 2)
        l = l + 1

        'balance forward:
        subjtable3.Cells(l, 0).Text = "         Balance Forward"
        ' Balance is row 2 minus row 3, parsed back from the formatted text. Double.Parse accepts
        ' the group separators that FormatNumber inserts, so "1,000.00" minus "600.00" gives
        ' 400.00.
        subjtable3.Cells(l, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(l - 2, 2).Text) - Double.Parse(subjtable3.Cells(l - 1, 2).Text), 2).ToString
        subjtable3.Rows(l).Style.FontBold = True
        l = l + 1

        'State Unemployment
        subjtable3.Cells(l, 0).Text = "Payroll Tax Expense - State Unemployment"
        ' Title row only; no amount is written in column 2.
        l = l + 1

        subjtable3.Cells(l, 0).Text = "         Experience Rate: " & dblSUIRate & " percent"
        ' Tax is subject wages times the rate divided by 100, because the rate is a percentage:
        ' 50,000 × 2.7 / 100 = 1,350.00. FormatNumber rounds it to two places, and every later sum
        ' works from that rounded text, so the totals agree with the printed figures.
        subjtable3.Cells(l, 2).Text = FormatNumber(CDec(dblSUISubjectWages * dblSUIRate / 100), 2).ToString
        l = l + 1
        subjtable3.Cells(l, 0).Text = "         To record State Unemployment Tax liability"
        ' The liability row copies the text of the rate row, so both always show the same figure.
        subjtable3.Cells(l, 2).Text = subjtable3.Cells(l - 1, 2).Text
        subjtable3.Rows(l).Style.FontBold = True
        l = l + 1

        'current payments:
        subjtable3.Cells(l, 0).Text = "         Less current payments"
        ' Unemployment deposits use the Unemployment_Compensation key, kept separate from the
        ' withholding deposits above.
        subjtable3.Cells(l, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.Unemployment_Compensation), 2)
        l = l + 1

        'balance forward:
        subjtable3.Cells(l, 0).Text = "         Balance Forward"
        ' Unemployment balance is row 7 minus row 8.
        subjtable3.Cells(l, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(l - 2, 2).Text) - Double.Parse(subjtable3.Cells(l - 1, 2).Text), 2).ToString
        subjtable3.Rows(l).Style.FontBold = True
        l = l + 1

        'Total State Withholding
        subjtable3.Cells(l, 0).Text = "        Total State of " & strState & " Withholding Tax and Unemployment Insurance Tax Accrued"
        ' Cells(4, 2) is the withholding balance forward. This fixed index holds only while the
        ' withholding block keeps exactly four rows starting at row 1, so adding a row above it
        ' would make the total read the wrong cell.
        subjtable3.Cells(l, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(4, 2).Text) + Double.Parse(subjtable3.Cells(l - 1, 2).Text), 2).ToString
        subjtable3.Rows(l).Style.FontBold = True
        l = l + 1

    End Sub
    ''' <summary>
    ''' Like the single-rate layout, but a second tax of dblSAUXRate percent on the same SUI subject
    ''' wages gets its own row, and the liability row sums both taxes, which moves the grand total
    ''' down to row 11. Example: 50,000 at 2.7 and 0.08 gives 1,350.00 + 40.00 = 1,390.00 in row 8.
    ''' </summary>
    Friend Sub JournalReportStateWithholding_GA(ByRef subjtable3 As RenderTable,
                                                                  ByVal htTaxDepositAmounts As Hashtable,
                                                                  ByVal intYear As Integer,
                                                                  ByVal datDate1 As Date,
                                                                  ByVal datDate2 As Date,
                                                                  ByVal strState As String,
                                                                  ByVal dblStateWithholdingAmount As Decimal,
                                                                  ByVal dblSUIRate As Decimal,
                                                                  ByVal dblSUISubjectWages As Decimal,
                                                                  ByVal dblSAUXRate As Decimal)

        'State Withholding and UI

        subjtable3.Cells(0, 0).Text = "STATE " & strState & " WITHHOLDING TAX AND UNEMPLOYMENT INSURANCE TAX ACCRUED"
        subjtable3.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Near
        subjtable3.Cells(0, 2).Text = "DEBIT"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Far
        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray

        Dim l As Integer = 1

        subjtable3.Cells(l, 0).Text = "Payroll Tax Expense - State of " & strState & " Withholding"
        subjtable3.Cells(l, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        l = l + 1

        subjtable3.Cells(l, 0).Text = "         To record accrued state withholding tax for the current quarter"
        ' l is 2 here, so the fixed Rows(2) bolds the row being written.
        subjtable3.Rows(2).Style.FontBold = True
        subjtable3.Cells(l, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        l = l + 1

        'current payments:
        subjtable3.Cells(l, 0).Text = "         Less current payments"
        subjtable3.Cells(l, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.State_Withholding), 2)
        l = l + 1

        'balance forward:
        subjtable3.Cells(l, 0).Text = "         Balance Forward"
        ' The balance reads row 1 directly instead of l - 2. Rows 1 and 2 hold the same
        ' withholding amount, so the result equals row 2 minus row 3.
        subjtable3.Cells(l, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(1, 2).Text) - Double.Parse(subjtable3.Cells(l - 1, 2).Text), 2).ToString
        subjtable3.Rows(l).Style.FontBold = True
        l = l + 1

        'State Unemployment
        subjtable3.Cells(l, 0).Text = "Payroll Tax Expense - State Unemployment"
        l = l + 1

        subjtable3.Cells(l, 0).Text = "         Experience Rate: " & dblSUIRate & " percent"
        subjtable3.Cells(l, 2).Text = FormatNumber(CDec(dblSUISubjectWages * dblSUIRate / 100), 2).ToString
        l = l + 1
        subjtable3.Cells(l, 0).Text = "         Training & Employment (SAUX) Tax: " & dblSAUXRate & " percent"
        ' The second tax uses the same wage base as SUI, only with its own rate.
        subjtable3.Cells(l, 2).Text = FormatNumber(CDec(dblSUISubjectWages * dblSAUXRate / 100), 2).ToString
        l = l + 1
        subjtable3.Cells(l, 0).Text = "         To record State Unemployment Tax liability"
        ' Liability is row 6 plus row 7, summed from their rounded text.
        subjtable3.Cells(l, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(l - 2, 2).Text) + Double.Parse(subjtable3.Cells(l - 1, 2).Text), 2).ToString
        subjtable3.Rows(l).Style.FontBold = True
        l = l + 1

        'current payments:
        subjtable3.Cells(l, 0).Text = "         Less current payments"
        subjtable3.Cells(l, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.Unemployment_Compensation), 2)
        l = l + 1

        'balance forward:
        subjtable3.Cells(l, 0).Text = "         Balance Forward"
        ' Balance is row 8 minus row 9.
        subjtable3.Cells(l, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(l - 2, 2).Text) - Double.Parse(subjtable3.Cells(l - 1, 2).Text), 2).ToString
        subjtable3.Rows(l).Style.FontBold = True
        l = l + 1

        'Total State Withholding
        subjtable3.Cells(l, 0).Text = "        Total State of " & strState & " Withholding Tax and Unemployment Insurance Tax Accrued"
        ' Grand total is the withholding balance in row 4 plus the unemployment balance in row 10.
        subjtable3.Cells(l, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(4, 2).Text) + Double.Parse(subjtable3.Cells(l - 1, 2).Text), 2).ToString
        subjtable3.Rows(l).Style.FontBold = True
        l = l + 1

    End Sub
    ''' <summary>
    ''' Unemployment-only layout: no withholding rows are written, and the withholding amount is not
    ''' read. Rows 1 and 2 hold the SUI and WEF taxes on the same wage base, row 3 their sum, row 4
    ''' the deposits, and row 5 the difference, shown under the grand-total label. Example: 40,000
    ''' at 1.5 and 0.1 gives 600.00 + 40.00 = 640.00, and with 500.00 deposited row 5 shows 140.00.
    ''' </summary>
    Friend Sub JournalReportStateWithholding_AK(ByRef subjtable3 As RenderTable,
                                                                  ByVal htTaxDepositAmounts As Hashtable,
                                                                  ByVal intYear As Integer,
                                                                  ByVal datDate1 As Date,
                                                                  ByVal datDate2 As Date,
                                                                  ByVal strState As String,
                                                                  ByVal dblStateWithholdingAmount As Decimal,
                                                                  ByVal dblSUIRate As Decimal,
                                                                  ByVal dblSUISubjectWages As Decimal,
                                                                  ByVal dblSAUXRate As Decimal)

        'State Withholding and UI

        subjtable3.Cells(0, 0).Text = "STATE " & strState & " WITHHOLDING TAX AND UNEMPLOYMENT INSURANCE TAX ACCRUED"
        subjtable3.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Near
        subjtable3.Cells(0, 2).Text = "DEBIT"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Far
        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray

        Dim l As Integer = 1

        'State Unemployment
        subjtable3.Cells(l, 0).Text = "Payroll Tax Expense - State Unemployment"

        subjtable3.Cells(l, 0).Text = "SUI Tax - Gross SUI Tax at Seasonally Adjusted Rate: " & dblSUIRate & " percent"
        ' SUI tax is subject wages times the rate divided by 100, written to row 1.
        subjtable3.Cells(l, 2).Text = FormatNumber(CDec(dblSUISubjectWages * dblSUIRate / 100), 2).ToString
        l = l + 1
        subjtable3.Cells(l, 0).Text = "         Workforce Enhancement Fund（WEF）Tax: " & dblSAUXRate & " percent"
        subjtable3.Cells(l, 2).Text = FormatNumber(CDec(dblSUISubjectWages * dblSAUXRate / 100), 2).ToString
        l = l + 1
        subjtable3.Cells(l, 0).Text = "To record State Unemployment Tax liability"
        ' Row 3 is row 1 plus row 2.
        subjtable3.Cells(l, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(l - 2, 2).Text) + Double.Parse(subjtable3.Cells(l - 1, 2).Text), 2).ToString
        subjtable3.Rows(l).Style.FontBold = True
        l = l + 1

        'current payments:
        subjtable3.Cells(l, 0).Text = "         Less current payments"
        ' Deposits come from the Unemployment_Compensation key, and there is no withholding
        ' deposit row in this layout.
        subjtable3.Cells(l, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.Unemployment_Compensation), 2)
        l = l + 1

        'Total State Withholding
        subjtable3.Cells(l, 0).Text = "        Total State of " & strState & " Withholding Tax and Unemployment Insurance Tax Accrued"
        ' Total is row 3 minus row 4. Nothing is added from a withholding balance, because this
        ' layout has none.
        subjtable3.Cells(l, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(l - 2, 2).Text) - Double.Parse(subjtable3.Cells(l - 1, 2).Text), 2).ToString
        subjtable3.Rows(l).Style.FontBold = True
        l = l + 1

    End Sub
    ''' <summary>
    ''' Same row positions as the layout with the second tax row, with different labels. Rows 1-4
    ''' are withholding, rows 6 and 7 are the SUI and training taxes on the same wages, row 8 is
    ''' their sum, row 10 is the unemployment balance and row 11 adds row 4.
    ''' </summary>
    Friend Sub JournalReportStateWithholding_AL(ByRef subjtable3 As RenderTable,
                                                                  ByVal htTaxDepositAmounts As Hashtable,
                                                                  ByVal intYear As Integer,
                                                                  ByVal datDate1 As Date,
                                                                  ByVal datDate2 As Date,
                                                                  ByVal strState As String,
                                                                  ByVal dblStateWithholdingAmount As Decimal,
                                                                  ByVal dblSUIRate As Decimal,
                                                                  ByVal dblSUISubjectWages As Decimal,
                                                                  ByVal dblSAUXRate As Decimal)

        'State Withholding and UI

        subjtable3.Cells(0, 0).Text = "STATE " & strState & " WITHHOLDING TAX AND UNEMPLOYMENT INSURANCE TAX ACCRUED"
        subjtable3.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Near
        subjtable3.Cells(0, 2).Text = "DEBIT"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Far
        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray

        Dim l As Integer = 1

        subjtable3.Cells(l, 0).Text = "Payroll Tax Expense - State of " & strState & " Withholding"
        subjtable3.Cells(l, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        l = l + 1

        subjtable3.Cells(l, 0).Text = "         To record accrued state withholding tax for the current quarter"
        ' l is 2 here, so the fixed Rows(2) bolds this row.
        subjtable3.Rows(2).Style.FontBold = True
        subjtable3.Cells(l, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        l = l + 1

        'current payments:
        subjtable3.Cells(l, 0).Text = "         Less current payments"
        subjtable3.Cells(l, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.State_Withholding), 2)
        l = l + 1

        'balance forward:
        subjtable3.Cells(l, 0).Text = "         Balance Forward"
        ' Balance is row 1 minus row 3. Row 1 equals row 2, so this matches the other layouts.
        subjtable3.Cells(l, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(1, 2).Text) - Double.Parse(subjtable3.Cells(l - 1, 2).Text), 2).ToString
        subjtable3.Rows(l).Style.FontBold = True
        l = l + 1

        'State Unemployment
        subjtable3.Cells(l, 0).Text = "Payroll Tax Expense - State Unemployment"
        l = l + 1

        subjtable3.Cells(l, 0).Text = "State Unemployment Tax Rate of " & dblSUIRate & " percent"
        subjtable3.Cells(l, 2).Text = FormatNumber(CDec(dblSUISubjectWages * dblSUIRate / 100), 2).ToString
        l = l + 1
        subjtable3.Cells(l, 0).Text = "Training and employment service tax of " & dblSAUXRate & " percent"
        ' Training tax is subject wages times dblSAUXRate divided by 100: 50,000 × 0.08 / 100 =
        ' 40.00.
        subjtable3.Cells(l, 2).Text = FormatNumber(CDec(dblSUISubjectWages * dblSAUXRate / 100), 2).ToString
        l = l + 1
        subjtable3.Cells(l, 0).Text = "Total tax accrued to the adverse balance"
        ' Row 8 sums the rounded SUI and training tax texts in rows 6 and 7.
        subjtable3.Cells(l, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(l - 2, 2).Text) + Double.Parse(subjtable3.Cells(l - 1, 2).Text), 2).ToString
        subjtable3.Rows(l).Style.FontBold = True
        l = l + 1

        'current payments:
        subjtable3.Cells(l, 0).Text = "         Less current payments"
        ' Unemployment deposits are looked up by the Unemployment_Compensation key.
        subjtable3.Cells(l, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.Unemployment_Compensation), 2)
        l = l + 1

        'balance forward:
        subjtable3.Cells(l, 0).Text = "         Balance Forward"
        ' Balance is row 8 minus row 9.
        subjtable3.Cells(l, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(l - 2, 2).Text) - Double.Parse(subjtable3.Cells(l - 1, 2).Text), 2).ToString
        subjtable3.Rows(l).Style.FontBold = True
        l = l + 1

        'Total State Withholding
        subjtable3.Cells(l, 0).Text = "        Total State of " & strState & " Withholding Tax and Unemployment Insurance Tax Accrued"
        ' Grand total adds the withholding balance in row 4 to the unemployment balance in row 10.
        ' It depends on the withholding block staying four rows long.
        subjtable3.Cells(l, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(4, 2).Text) + Double.Parse(subjtable3.Cells(l - 1, 2).Text), 2).ToString
        subjtable3.Rows(l).Style.FontBold = True
        l = l + 1

    End Sub

End Module
