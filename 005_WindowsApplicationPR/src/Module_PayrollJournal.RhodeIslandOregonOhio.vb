' Fills a caller-supplied RenderTable with a state deposit worksheet for Rhode Island, Oregon or
' Ohio. Column 0 holds each line's label and column 2 its amount, and row 0 is a shaded bold
' header. Each routine writes a withholding section, then an unemployment section, then a final
' row that adds the two net figures. Subtotals are not kept in variables: they are computed by
' parsing the two-decimal text already written into earlier cells, so a row must be filled before
' any later row reads it. Credits for each section come from the deposit hashtable, keyed by
' TaxAccountProperty.
Imports C1.C1Pdf
Imports C1.C1Preview
Imports C1.C1Report

Imports O = WindowsApplication_PR.Module_OR
Imports S = WindowsApplication_PR.Module_stateTax

Partial Module Module_PayrollJournal

    ''' <summary>
    ''' Builds the Rhode Island layout in rows 0 to 12. Rates arrive as percentages and are divided
    ''' by 100 before use.
    ''' </summary>
    Friend Sub JournalReportStateWithholding_RI(ByRef subjtable3 As RenderTable, ByVal htTaxDepositAmounts As Hashtable, _
                                               ByVal intYear As Integer, ByVal datDate1 As Date, ByVal datDate2 As Date, ByVal strState As String, _
                                               ByVal dblStateWithholdingAmount As Decimal, ByVal dblSAUXRate As Decimal, ByVal dblSOtherSubjectWages As Decimal, _
                                               ByVal dblSUIRate As Decimal, ByVal dblSUISubjectWages As Decimal, ByVal dblSOtherRate As Decimal)

        subjtable3.Cells(0, 0).Text = "State Withholding Deposit (" + strState + ")"
        subjtable3.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        subjtable3.Cells(0, 2).Text = "Amount"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Center
        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray

        subjtable3.Cells(1, 0).Text = "1. Employees' State Withholding due"
        subjtable3.Cells(1, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString

        subjtable3.Cells(2, 0).Text = "2. Other Withholding (SAUX) due " & dblSOtherRate & "% of $ "
        ' Other withholding is other-subject wages times the other rate over 100. For example,
        ' 5,000 × 1.5 / 100 gives 75.00.
        subjtable3.Cells(2, 2).Text = FormatNumber(dblSOtherSubjectWages * dblSOtherRate / 100, 2).ToString

        subjtable3.Cells(3, 0).Text = "3. Total due (Line 1 + Line 2)"
        subjtable3.Rows(3).Style.FontBold = True
        ' Adds the parsed row-2 text rather than recomputing it, so the total equals the rounded
        ' figure shown on the page. For example, 1,200.00 + 75.00 gives 1,275.00.
        subjtable3.Cells(3, 2).Text = FormatNumber(CDbl(dblStateWithholdingAmount) + Double.Parse(subjtable3.Cells(2, 2).Text), 2).ToString

        subjtable3.Cells(4, 0).Text = "4. Less amount of returns, refunds, or credits"
        ' The State_Withholding entry of the hashtable is the credit subtracted in row 5.
        subjtable3.Cells(4, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.State_Withholding), 2)

        subjtable3.Cells(5, 0).Text = "5. Net State Withholding payment (line 3 - Line 4)"
        ' Both operands are read back from rows 3 and 4, so those rows must already hold parseable
        ' two-decimal text.
        subjtable3.Cells(5, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(3, 2).Text) - Double.Parse(subjtable3.Cells(4, 2).Text), 2).ToString
        subjtable3.Rows(5).Style.FontBold = True

        subjtable3.Cells(6, 0).Text = "SUI and Job Dev Assessment (type)"

        subjtable3.Cells(7, 0).Text = "1. Dept of Labor & Training SUI due " & dblSUIRate & "% of $"
        ' SUI is computed on SUI subject wages. For example, 20,000 × 0.6 / 100 gives 120.00.
        subjtable3.Cells(7, 2).Text = FormatNumber(dblSUISubjectWages * dblSUIRate / 100, 2).ToString

        subjtable3.Cells(8, 0).Text = "2. Job Development Assessment due " & dblSAUXRate & "% of $"
        ' The Job Development Assessment uses the same SUI subject wages base, not the
        ' other-subject wages. For example, 20,000 × 0.21 / 100 gives 42.00.
        subjtable3.Cells(8, 2).Text = FormatNumber(dblSUISubjectWages * dblSAUXRate / 100, 2).ToString

        subjtable3.Cells(9, 0).Text = "3. Total due (Line 1 + Line 2)"
        subjtable3.Cells(9, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(7, 2).Text) + Double.Parse(subjtable3.Cells(8, 2).Text), 2).ToString
        subjtable3.Rows(9).Style.FontBold = True

        subjtable3.Cells(10, 0).Text = "4. Less amount of returns, refunds, or credits"
        ' The Unemployment_Compensation entry of the hashtable is the credit for the unemployment
        ' section.
        subjtable3.Cells(10, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.Unemployment_Compensation), 2)

        subjtable3.Cells(11, 0).Text = "5. Net payment due (Line 3 - Line 4)"
        subjtable3.Cells(11, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(9, 2).Text) - Double.Parse(subjtable3.Cells(10, 2).Text), 2).ToString
        subjtable3.Rows(11).Style.FontBold = True

        subjtable3.Cells(12, 0).Text = "6. Total remittance to State of " + strState + " (Line 5 + Line 11)"
        ' The grand total is the withholding net (row 5) plus the unemployment net (row 11), both
        ' parsed from their displayed text.
        subjtable3.Cells(12, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(5, 2).Text) + Double.Parse(subjtable3.Cells(11, 2).Text), 2).ToString
        subjtable3.Rows(12).Style.FontBold = True

    End Sub

    ''' <summary>
    ''' Builds the Oregon layout in rows 0 to 14. The withholding section here has four components
    ''' before its credit.
    ''' </summary>
    Friend Sub JournalReportStateWithholding_OR(ByRef subjtable3 As RenderTable, ByVal htTaxDepositAmounts As Hashtable, _
                                             ByVal intYear As Integer, ByVal datDate1 As Date, ByVal datDate2 As Date, ByVal strState As String, _
                                             ByVal dblStateWithholdingAmount As Decimal, ByVal dblSUIRate As Decimal, _
                                             ByVal dblSUISubjectWages As Decimal, ByVal dblSAUXRate1 As Decimal, ByVal dblStateOtherAmount As Decimal, ByVal dblSTT_Amount As Decimal)

        subjtable3.Cells(0, 0).Text = "State Withholding Deposit (" + strState + ")"
        subjtable3.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        subjtable3.Cells(0, 2).Text = "Amount"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Center
        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray

        subjtable3.Cells(1, 0).Text = "1. Employees' State Withholding"
        subjtable3.Cells(1, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString

        subjtable3.Cells(2, 0).Text = "2. Workers' Benefit Fund Assessment"
        ' The benefit fund amount comes from GetWorkersBenefitFundAssessment for the given date
        ' range and state, with 0 as its last argument. Its result is written without reformatting
        ' and is parsed again at row 5, so it must be numeric text.
        subjtable3.Cells(2, 2).Text = GetWorkersBenefitFundAssessment(datDate1, datDate2, strState, 0)

        subjtable3.Cells(3, 0).Text = "3. Employers' Other Withholding"
        subjtable3.Cells(3, 2).Text = FormatNumber(dblStateOtherAmount, 2).ToString

        subjtable3.Cells(4, 0).Text = "4. Subject to Transportation Tax "
        subjtable3.Cells(4, 2).Text = FormatNumber(dblSTT_Amount, 2).ToString

        subjtable3.Cells(5, 0).Text = "5. State Withholding Due (Total of lines 1 thru 4)"
        subjtable3.Rows(5).Style.FontBold = True
        ' Sums the withholding, other and transportation amounts directly from the parameters and
        ' adds the parsed row-2 text.
        subjtable3.Cells(5, 2).Text = FormatNumber(CDbl(dblStateWithholdingAmount + dblStateOtherAmount) + Double.Parse(subjtable3.Cells(2, 2).Text) + CDbl(dblSTT_Amount), 2).ToString

        subjtable3.Cells(6, 0).Text = "6. Any returns, refunds or credits"
        subjtable3.Cells(6, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.State_Withholding), 2)

        subjtable3.Cells(7, 0).Text = "7. Net State Withholding payment (line 5 - Line 6)"
        ' Net withholding is row 5 less the State_Withholding credit in row 6.
        subjtable3.Cells(7, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(5, 2).Text) - Double.Parse(subjtable3.Cells(6, 2).Text), 2).ToString
        subjtable3.Rows(7).Style.FontBold = True

        subjtable3.Cells(8, 0).Text = "SUI and Job Dev Assessment (type)"

        subjtable3.Cells(9, 0).Text = "1. Dept of Labor & Training SUI due " & dblSUIRate & "% of $"
        subjtable3.Cells(9, 2).Text = FormatNumber(dblSUISubjectWages * dblSUIRate / 100, 2).ToString

        ' The Job Development amount appears only inside this italic label. Column 2 of row 10
        ' stays empty, so the amount takes no part in any total.
        subjtable3.Cells(10, 0).Text = "2. Job Development Assessment due " & dblSAUXRate1 & "% of $" & FormatNumber(dblSUISubjectWages * dblSAUXRate1 / 100, 2).ToString & " (Total Workers Covered By Agreement)"
        subjtable3.Rows(10).Style.FontItalic = True

        subjtable3.Cells(11, 0).Text = "3. Total due (line 1 + Line 2)"
        ' The section total carries row 9 alone, because row 10 has no amount cell to add.
        subjtable3.Cells(11, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(9, 2).Text), 2).ToString
        subjtable3.Rows(11).Style.FontBold = True

        subjtable3.Cells(12, 0).Text = "4. Any returns, refunds or credits"
        subjtable3.Cells(12, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.Unemployment_Compensation), 2)

        subjtable3.Cells(13, 0).Text = "5. Net payment due (line 3 - Line 4)"
        ' Net unemployment payment is row 11 less the Unemployment_Compensation credit in row 12.
        subjtable3.Cells(13, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(11, 2).Text) - Double.Parse(subjtable3.Cells(12, 2).Text), 2).ToString
        subjtable3.Rows(13).Style.FontBold = True

        subjtable3.Cells(14, 0).Text = "6. Total remittance to State of " + strState + " (Line 7 + Line 13)"
        subjtable3.Cells(14, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(7, 2).Text) + Double.Parse(subjtable3.Cells(13, 2).Text), 2).ToString
        subjtable3.Rows(14).Style.FontBold = True

    End Sub

    ''' <summary>
    ''' Builds the Ohio layout in rows 0 to 11. The unemployment section here has a single
    ''' contribution line.
    ''' </summary>
    Friend Sub JournalReportStateWithholding_OH(ByRef subjtable3 As RenderTable, ByVal htTaxDepositAmounts As Hashtable, _
                                              ByVal intYear As Integer, ByVal datDate1 As Date, ByVal datDate2 As Date, ByVal strState As String, _
                                               ByVal dblStateWithholdingAmount As Decimal, ByVal dblStateOtherAmount As Decimal, ByVal dblSUIRate As Decimal, _
                                               ByVal dblSUISubjectWages As Decimal)

        subjtable3.Cells(0, 0).Text = "State Withholding Deposit (" + strState + ")"
        subjtable3.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        subjtable3.Cells(0, 2).Text = "Amount"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Center
        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray

        subjtable3.Cells(1, 0).Text = "1. Employees.state Withholding"
        subjtable3.Cells(1, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString

        subjtable3.Cells(2, 0).Text = "2. Employers Other Withholding"
        subjtable3.Cells(2, 2).Text = FormatNumber(dblStateOtherAmount, 2).ToString

        subjtable3.Cells(3, 0).Text = "3. Subtotal (Line 1 + line 2)"
        subjtable3.Rows(3).Style.FontBold = True
        ' The subtotal is computed from the Decimal parameters instead of parsing rows 1 and 2. It
        ' still matches those rows because each value is rounded to two places the same way.
        subjtable3.Cells(3, 2).Text = FormatNumber(dblStateWithholdingAmount + dblStateOtherAmount, 2).ToString

        subjtable3.Cells(4, 0).Text = "4. Less any Returns, Refunds, or Credits"
        subjtable3.Cells(4, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.State_Withholding), 2)

        subjtable3.Cells(5, 0).Text = "5. Net State Withholding (Line 3 - Line 4)"
        subjtable3.Cells(5, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(3, 2).Text) - Double.Parse(subjtable3.Cells(4, 2).Text), 2).ToString
        subjtable3.Rows(5).Style.FontBold = True

        subjtable3.Cells(6, 0).Text = "SUI and Job Dev Assessment (type)"

        subjtable3.Cells(7, 0).Text = "1. Payments to the State of Ohio due " & dblSUIRate & "%"
        ' The contribution is SUI subject wages times the rate over 100. For example, 15,000 × 2.7
        ' / 100 gives 405.00.
        subjtable3.Cells(7, 2).Text = FormatNumber(dblSUISubjectWages * dblSUIRate / 100, 2).ToString

        subjtable3.Cells(8, 0).Text = "2. Subtotal (Line 1 + Line 2)"
        ' Copies the row-7 text unchanged, because this subtotal has only one component.
        subjtable3.Cells(8, 2).Text = subjtable3.Cells(7, 2).Text
        subjtable3.Rows(8).Style.FontBold = True

        subjtable3.Cells(9, 0).Text = "3. Less any refunds and credits"
        subjtable3.Cells(9, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.Unemployment_Compensation), 2)

        subjtable3.Cells(10, 0).Text = "4. Net State UI contribution payment due (Line 2 - line 3)"
        ' Net contribution is row 8 less the Unemployment_Compensation credit in row 9.
        subjtable3.Cells(10, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(8, 2).Text) - Double.Parse(subjtable3.Cells(9, 2).Text), 2).ToString
        subjtable3.Rows(10).Style.FontBold = True

        subjtable3.Cells(11, 0).Text = "5. Total remittance to State of " + strState + " (Line 5 + Line 10)"
        ' The total remittance adds row 5 and row 10, matching the row indices named in the label.
        subjtable3.Cells(11, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(5, 2).Text) + Double.Parse(subjtable3.Cells(10, 2).Text), 2).ToString
        subjtable3.Rows(11).Style.FontBold = True

    End Sub

End Module
