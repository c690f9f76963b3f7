' Fills a preview table with one state's block of a payroll journal, in one of four layouts: a
' basic unemployment rate plus two extra rates, a South Carolina layout and a Kentucky layout with
' one extra rate each, and an unemployment-only layout. Every routine writes labels in column 0
' and amounts in column 2, shades the header row and bolds subtotal rows. Amounts come from the
' passed rates and wages or from the tax deposit hashtable. Later rows are found by parsing back
' the text already written to earlier cells, so the rows must be filled top to bottom in the order
' shown.
Partial Module Module_PayrollJournal
    ''' <summary>
    ''' Builds rows 0 to 12 for a state with a basic rate and two additional rates. Each rate is a
    ''' percentage, so each contribution is subject wages times rate divided by 100.
    ''' </summary>
    Friend Sub JournalReportStateWithholding_SUI_With_Two_Rates(ByRef subjtable3 As C1.C1Preview.RenderTable, ByVal htTaxDepositAmounts As Hashtable, ByVal intYear As Integer, ByVal datDate1 As Date, ByVal datDate2 As Date, ByVal strState As String, ByVal dblStateWithholdingAmount As Decimal, ByVal dblSUIRate As Decimal, ByVal dblSUISubjectWages As Decimal, ByVal dblSAUXRate1 As Decimal, ByVal dblSAUXRate2 As Decimal)

        ' The header row text, alignment, bold and gray background are set the same way in all
        ' four routines.
        subjtable3.Cells(0, 0).Text = "Allocation of Semimonthly Taxes to " & strState & " Based on Gross Pay Subject to Tax by State"
        subjtable3.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        subjtable3.Cells(0, 2).Text = "Debit"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray
        subjtable3.Cells(1, 0).Text = "State Withholding (less WRTC):"
        ' Rows 1 and 2 both show the withholding amount rounded to two decimals; the later
        ' subtraction reads row 2.
        subjtable3.Cells(1, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        subjtable3.Cells(2, 0).Text = "Total Wages Subject to State Tax:"
        subjtable3.Rows(2).Style.FontBold = True
        subjtable3.Cells(2, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        subjtable3.Cells(3, 0).Text = "Temporary Disability Insurance:"
        ' The deposit amount is looked up in the hashtable by its TaxAccountProperty key, and the
        ' Object it returns is handed straight to FormatNumber.
        subjtable3.Cells(3, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.State_Withholding), 2)
        subjtable3.Cells(4, 0).Text = "    Wages Subject to Unemployment Compensation Basic Contribution:"
        ' Works on the rounded text of rows 2 and 3, not on the original decimals. Double.Parse
        ' accepts the group separators that FormatNumber may insert, so 1,500.00 minus 200.00
        ' gives 1,300.00.
        subjtable3.Cells(4, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(2, 2).Text) - Double.Parse(subjtable3.Cells(3, 2).Text), 2).ToString
        subjtable3.Rows(4).Style.FontBold = True
        subjtable3.Cells(5, 0).Text = "Unemployment Compensation:"
        subjtable3.Cells(6, 0).Text = "    Basic Contribution at " & dblSUIRate & "% Rate:"
        ' Example: subject wages of 10,000 at a rate of 2.5 give 10,000 × 2.5 / 100 = 250.00. The
        ' rate is joined into the label as written, so 2.5 shows as "2.5%".
        subjtable3.Cells(6, 2).Text = FormatNumber((dblSUISubjectWages * dblSUIRate) / 100, 2).ToString
        ' Only these three state names change the labels of rows 7 and 8. For any other name those
        ' labels are not written here, but the amounts below are still filled.
        If strState = "Washington" Then
            subjtable3.Cells(7, 0).Text = "    Additional Contribution at " & dblSAUXRate1 & "% Rate:"
            subjtable3.Cells(8, 0).Text = "    Additional Contribution at " & dblSAUXRate2 & "% Rate:"
        ElseIf strState = "Oregon" Then
            subjtable3.Cells(7, 0).Text = "    Payroll Tax at " & dblSAUXRate1 & "% Rate:"
            subjtable3.Cells(8, 0).Text = "    Unemployment Insurance Tax at " & dblSAUXRate2 & "% Rate:"
        ElseIf strState = "Massachusetts" Then
            subjtable3.Cells(7, 0).Text = "    Employment and Training Fund at " & dblSAUXRate1 & "% Rate:"
            subjtable3.Cells(8, 0).Text = "    Extraordinary Contribution at " & dblSAUXRate2 & "% Rate:"
        End If
        ' Both extra amounts use the same subject wages as the basic contribution. For example,
        ' 10,000 at 0.3 and at 0.1 gives 30.00 and 10.00.
        subjtable3.Cells(7, 2).Text = FormatNumber((dblSUISubjectWages * dblSAUXRate1) / 100, 2).ToString
        subjtable3.Cells(8, 2).Text = FormatNumber((dblSUISubjectWages * dblSAUXRate2) / 100, 2).ToString
        subjtable3.Cells(9, 0).Text = "Total Contributions:"
        ' Adds the rounded text of rows 6 to 8. With the figures above, 250.00 + 30.00 + 10.00 =
        ' 290.00.
        subjtable3.Cells(9, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(6, 2).Text) + Double.Parse(subjtable3.Cells(7, 2).Text) + Double.Parse(subjtable3.Cells(8, 2).Text), 2).ToString
        subjtable3.Rows(9).Style.FontBold = True
        subjtable3.Cells(10, 0).Text = "Employment and Training Tax:"
        subjtable3.Cells(10, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.Unemployment_Compensation), 2)
        subjtable3.Cells(11, 0).Text = "    Wages Subject to Unemployment Compensation Training Contribution:"
        ' Subtracts the deposited amount in row 10 from the total in row 9. A deposit larger than
        ' the total gives a negative figure.
        subjtable3.Cells(11, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(9, 2).Text) - Double.Parse(subjtable3.Cells(10, 2).Text), 2).ToString
        subjtable3.Rows(11).Style.FontBold = True
        subjtable3.Cells(12, 0).Text = "Total Taxable Wages Subject to " & " " & strState & " Tax:"
        ' The grand total adds rows 4 and 11, so every row those two depend on must already hold
        ' text.
        subjtable3.Cells(12, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(4, 2).Text) + Double.Parse(subjtable3.Cells(11, 2).Text), 2).ToString
        subjtable3.Rows(12).Style.FontBold = True
    End Sub
    ''' <summary>
    ''' Builds rows 0 to 11 with a single extra rate. It follows the two-rate routine, but with only
    ''' two contribution rows every row from the total onward sits one position higher.
    ''' </summary>
    Friend Sub JournalReportStateWithholding_SC(ByRef subjtable3 As C1.C1Preview.RenderTable, ByVal htTaxDepositAmounts As Hashtable, ByVal intYear As Integer, ByVal datDate1 As Date, ByVal datDate2 As Date, ByVal strState As String, ByVal dblStateWithholdingAmount As Decimal, ByVal dblSUIRate As Decimal, ByVal dblSUISubjectWages As Decimal, ByVal dblSAUXRate As Decimal)
        subjtable3.Cells(0, 0).Text = "Allocation of Semimonthly Taxes to " & strState & " Based on Gross Pay Subject to Tax by State"
        subjtable3.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        subjtable3.Cells(0, 2).Text = "Debit"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray
        subjtable3.Cells(1, 0).Text = "South Carolina Income Tax  (less WRTC):"
        subjtable3.Cells(1, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        subjtable3.Cells(2, 0).Text = "Total Wages Subject to State Tax:"
        subjtable3.Rows(2).Style.FontBold = True
        subjtable3.Cells(2, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        subjtable3.Cells(3, 0).Text = "Temporary Disability Insurance:"
        subjtable3.Cells(3, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.State_Withholding), 2)
        subjtable3.Cells(4, 0).Text = "    Wages Subject to Unemployment Compensation:"
        ' Reads row 1, where the two-rate layout reads row 2. Both rows hold the same rounded
        ' withholding amount, so the difference comes out the same.
        subjtable3.Cells(4, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(1, 2).Text) - Double.Parse(subjtable3.Cells(3, 2).Text), 2).ToString
        subjtable3.Rows(4).Style.FontBold = True
        subjtable3.Cells(5, 0).Text = "Unemployment Compensation:"
        subjtable3.Cells(6, 0).Text = "    Contribution at " & dblSUIRate & "% Rate:"
        ' Example: 10,000 at 2.5 gives 250.00, and at an extra rate of 0.5 row 7 gives 50.00.
        subjtable3.Cells(6, 2).Text = FormatNumber((dblSUISubjectWages * dblSUIRate) / 100, 2).ToString
        subjtable3.Cells(7, 0).Text = "    Contribution at " & dblSAUXRate & "% Rate:"
        subjtable3.Cells(7, 2).Text = FormatNumber((dblSUISubjectWages * dblSAUXRate) / 100, 2).ToString
        subjtable3.Cells(8, 0).Text = "Total Contributions:"
        ' The total of the two contributions, e.g. 250.00 + 50.00 = 300.00.
        subjtable3.Cells(8, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(6, 2).Text) + Double.Parse(subjtable3.Cells(7, 2).Text), 2).ToString
        subjtable3.Rows(8).Style.FontBold = True
        subjtable3.Cells(9, 0).Text = "Employment and Training Tax:"
        subjtable3.Cells(9, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.Unemployment_Compensation), 2)
        subjtable3.Cells(10, 0).Text = "    Wages Subject to Unemployment Compensation Employment and Training Contribution:"
        ' Subtracts the deposit in row 9 from the total in row 8. With 300.00 and a deposit of
        ' 100.00, the result is 200.00.
        subjtable3.Cells(10, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(8, 2).Text) - Double.Parse(subjtable3.Cells(9, 2).Text), 2).ToString
        subjtable3.Rows(10).Style.FontBold = True
        subjtable3.Cells(11, 0).Text = "Total Taxable Wages Subject to " & strState & " Tax:"
        ' Adds row 4 and row 10. Because both are parsed from cell text, changing a row index
        ' above means updating these references too.
        subjtable3.Cells(11, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(4, 2).Text) + Double.Parse(subjtable3.Cells(10, 2).Text), 2).ToString
        subjtable3.Rows(11).Style.FontBold = True

    End Sub
    ''' <summary>
    ''' Uses the same row positions and arithmetic as the South Carolina layout; only the label
    ''' texts of rows 1 and 7 differ.
    ''' </summary>
    Friend Sub JournalReportStateWithholding_KY(ByRef subjtable3 As C1.C1Preview.RenderTable, ByVal htTaxDepositAmounts As Hashtable, ByVal intYear As Integer, ByVal datDate1 As Date, ByVal datDate2 As Date, ByVal strState As String, ByVal dblStateWithholdingAmount As Decimal, ByVal dblSUIRate As Decimal, ByVal dblSUISubjectWages As Decimal, ByVal dblSAUXRate As Decimal)

        subjtable3.Cells(0, 0).Text = "Allocation of Semimonthly Taxes to " & strState & " Based on Gross Pay Subject to Tax by State"
        subjtable3.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        subjtable3.Cells(0, 2).Text = "Debit"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray
        subjtable3.Cells(1, 0).Text = "Kentucky Income Tax (less WRTC):"
        subjtable3.Cells(1, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        subjtable3.Cells(2, 0).Text = "Total Wages Subject to State Tax:"
        subjtable3.Rows(2).Style.FontBold = True
        subjtable3.Cells(2, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        subjtable3.Cells(3, 0).Text = "Temporary Disability Insurance:"
        subjtable3.Cells(3, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.State_Withholding), 2)
        subjtable3.Cells(4, 0).Text = "    Wages Subject to Unemployment Compensation:"
        ' Withholding in row 1 minus the deposit read into row 3, both taken as rounded text.
        subjtable3.Cells(4, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(1, 2).Text) - Double.Parse(subjtable3.Cells(3, 2).Text), 2).ToString
        subjtable3.Rows(4).Style.FontBold = True
        subjtable3.Cells(5, 0).Text = "Unemployment Compensation:"
        subjtable3.Cells(6, 0).Text = "    Contribution at " & dblSUIRate & "% Rate:"
        subjtable3.Cells(6, 2).Text = FormatNumber((dblSUISubjectWages * dblSUIRate) / 100, 2).ToString
        subjtable3.Cells(7, 0).Text = "    Administration Contribution at " & dblSAUXRate & "% Rate:"
        ' The administration amount uses the same subject wages as row 6, e.g. 10,000 at 0.075
        ' gives 7.50.
        subjtable3.Cells(7, 2).Text = FormatNumber((dblSUISubjectWages * dblSAUXRate) / 100, 2).ToString
        subjtable3.Cells(8, 0).Text = "Total Contributions:"
        subjtable3.Cells(8, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(6, 2).Text) + Double.Parse(subjtable3.Cells(7, 2).Text), 2).ToString
        subjtable3.Rows(8).Style.FontBold = True
        subjtable3.Cells(9, 0).Text = "Employment and Training Tax:"
        subjtable3.Cells(9, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.Unemployment_Compensation), 2)
        subjtable3.Cells(10, 0).Text = "    Wages Subject to Unemployment Compensation Employment and Training Contribution:"
        ' The row 8 total minus the row 9 deposit; a deposit larger than the total gives a
        ' negative value.
        subjtable3.Cells(10, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(8, 2).Text) - Double.Parse(subjtable3.Cells(9, 2).Text), 2).ToString
        subjtable3.Rows(10).Style.FontBold = True
        subjtable3.Cells(11, 0).Text = "Total Taxable Wages Subject to " & strState & " Tax:"
        ' The sum of rows 4 and 10, which must both be filled before this line runs.
        subjtable3.Cells(11, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(4, 2).Text) + Double.Parse(subjtable3.Cells(10, 2).Text), 2).ToString
        subjtable3.Rows(11).Style.FontBold = True

    End Sub
    ''' <summary>
    ''' Builds rows 0 to 4 for a state with only the basic unemployment rate, so no withholding or
    ''' disability rows are written.
    ''' </summary>
    Friend Sub JournalReportState_SUI_Only(ByRef subjtable3 As C1.C1Preview.RenderTable, ByVal htTaxDepositAmounts As Hashtable, ByVal intYear As Integer, ByVal datDate1 As Date, ByVal datDate2 As Date, ByVal strState As String, ByVal dblSUIRate As Decimal, ByVal dblSUISubjectWages As Decimal)
        subjtable3.Cells(0, 0).Text = "Allocation of Semimonthly Taxes to " & strState & " Based on Gross Pay Subject to Tax by State"
        subjtable3.Cells(0, 0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Left
        subjtable3.Cells(0, 2).Text = "Debit"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray
        subjtable3.Cells(1, 0).Text = "Unemployment Compensation:"
        subjtable3.Cells(1, 0).Text = "    Contribution at " & dblSUIRate & "% Rate:"
        ' Example: 10,000 at 2.5 gives 250.00 in row 1.
        subjtable3.Cells(1, 2).Text = FormatNumber((dblSUISubjectWages * dblSUIRate) / 100, 2).ToString
        subjtable3.Cells(2, 0).Text = "Total Contributions:"
        ' With a single contribution, the total copies the row 1 text unchanged instead of adding
        ' anything up.
        subjtable3.Cells(2, 2).Text = subjtable3.Cells(1, 2).Text
        subjtable3.Rows(2).Style.FontBold = True
        subjtable3.Cells(3, 0).Text = "Employment and Training Tax:"
        ' Only the Unemployment_Compensation deposit is read from the hashtable in this layout.
        subjtable3.Cells(3, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.Unemployment_Compensation), 2)
        subjtable3.Cells(4, 0).Text = "Total Taxable Wages Subject to " & strState & " Tax:"
        ' Row 4 is the contribution minus the deposit, both as rounded text, e.g. 250.00 − 100.00
        ' = 150.00; a larger deposit gives a negative result.
        subjtable3.Cells(4, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(1, 2).Text) - Double.Parse(subjtable3.Cells(3, 2).Text), 2).ToString
        subjtable3.Rows(4).Style.FontBold = True

    End Sub
End Module
