' Fills a C1Preview RenderTable with a two-part state payroll journal section for Maine,
' Mississippi and Massachusetts. The first part accrues state withholding and nets out deposits
' paid; the second accrues employer unemployment compensation at two rates and nets out its
' deposits; the last row adds both balances into the amount due to the state. Labels go in column
' 0 and amounts in column 2. Later amounts are computed by parsing the formatted text of earlier
' cells back into Double, so each routine must fill its rows top to bottom. The Maine and
' Massachusetts routines read deposits from a caller-supplied hashtable, while the Mississippi
' routine queries GetTaxesDepositPaid for the year and date range.
Option Explicit On

Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports ErikEJ.SqlCe
Imports C1.Data
Imports C1.Win.C1Input
Imports C1.Win.C1FlexGrid
Imports C1.Framework
Imports C1.C1Excel
Imports C1.C1Preview
Imports System.Data.OleDb
Imports System.Data.Linq
Imports System.Data.Linq.SqlClient
Partial Module Module_PayrollJournal


#Region "Report"


    ''' <summary>
    ''' Writes the Maine layout into rows 0 to 11 of subjtable3; deposits come from
    ''' htTaxDepositAmounts keyed by TaxAccountProperty, so the caller must have filled that table
    ''' first.
    ''' </summary>
    Friend Sub JournalReportStateWithholding_ME(ByRef subjtable3 As C1.C1Preview.RenderTable,
                                                         ByVal htTaxDepositAmounts As Hashtable,
                                                         ByVal intYear As Integer,
                                                         ByVal datDate1 As Date,
                                                         ByVal datDate2 As Date,
                                                         ByVal strState As String,
                                                         ByVal dblStateWithholdingAmount As Decimal,
                                                         ByVal dblSUIRate As Decimal,
                                                         ByVal dblSUISubjectWages As Decimal,
                                                         ByVal dblSAUXRate1 As Decimal)

        ' Row 0 is the header row, bold with a light gray background; column 1 is never written,
        ' so it stays as the table already had it.
        With subjtable3
            .Cells(0, 0).Text = "Deduction Account - " + strState + " State Withholding"
            .Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
            .Cells(0, 2).Text = "Amount"
            .Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Center
            .Rows(0).Style.FontBold = True
            .Rows(0).Style.BackColor = System.Drawing.Color.LightGray

            .Cells(1, 0).Text = "Tax Provision for the Payroll"
            .Cells(1, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString


            ' With no other withholding items, Total Accrued is the same amount as the provision
            ' in row 1.
            .Cells(2, 0).Text = "Total Accrued"
            .Rows(2).Style.FontBold = True
            .Cells(2, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString

            .Cells(3, 0).Text = "Less:  Taxes Deposit Paid"
            ' Hashtable.Item returns Object, so the deposit is formatted through FormatNumber's
            ' Object overload without any numeric conversion here.
            .Cells(3, 2).Text = FormatNumber(htTaxDepositAmounts.Item(TaxAccountProperty.State_Withholding), 2)

            .Cells(4, 0).Text = "State Withholding Balance"
            ' The balance uses the already rounded display text, so every figure after this point
            ' is built from two-decimal values rather than the raw Decimals.
            .Cells(4, 2).Text = FormatNumber(Double.Parse(.Cells(2, 2).Text) - Double.Parse(.Cells(3, 2).Text), 2).ToString
            .Rows(4).Style.FontBold = True

            .Cells(5, 0).Text = "Deduction Account - Unemployment Comp. Expense (Employer)"

            ' The rate is printed with its own Decimal string, so whatever scale it carries
            ' appears in the label as is.
            .Cells(6, 0).Text = "Tax Provision for the Payroll @ " & CType(dblSUIRate, String) & "%"
            ' The rate is a percentage, hence the division by 100; for example, wages of 10000 at
            ' 2.5 give 250.00.
            .Cells(6, 2).Text = FormatNumber(dblSUISubjectWages * dblSUIRate / 100, 2).ToString


            .Cells(7, 0).Text = "Tax Provision for the Payroll @ " & CType(dblSAUXRate1, String) & "%"
            ' The auxiliary provision uses the same SUI subject wages as row 6, only at the second
            ' rate; 10000 at 0.06 gives 6.00.
            .Cells(7, 2).Text = FormatNumber(dblSUISubjectWages * dblSAUXRate1 / 100, 2).ToString


            .Cells(8, 0).Text = "Total Accrued"
            ' Continuing the example, 250.00 plus 6.00 gives a Total Accrued of 256.00.
            .Cells(8, 2).Text = FormatNumber(Double.Parse(.Cells(6, 2).Text) + Double.Parse(.Cells(7, 2).Text), 2).ToString
            .Rows(8).Style.FontBold = True

            .Cells(9, 0).Text = "Less:  Taxes Deposit Paid"
            .Cells(9, 2).Text = FormatNumber(htTaxDepositAmounts.Item(TaxAccountProperty.Unemployment_Compensation), 2)

            .Cells(10, 0).Text = "Unemployment Comp. Exp. (Employer) Balance"
            ' With deposits of 200.00, the unemployment balance is 256.00 minus 200.00, or 56.00.
            .Cells(10, 2).Text = FormatNumber(Double.Parse(.Cells(8, 2).Text) - Double.Parse(.Cells(9, 2).Text), 2).ToString
            .Rows(10).Style.FontBold = True

            .Cells(11, 0).Text = "Total Deduction Account (Due to) " & strState & " State"
            ' The amount due to the state adds the withholding balance in row 4 to the
            ' unemployment balance in row 10.
            .Cells(11, 2).Text = FormatNumber(Double.Parse(.Cells(4, 2).Text) + Double.Parse(.Cells(10, 2).Text), 2).ToString
            .Rows(11).Style.FontBold = True


        End With

    End Sub

    ''' <summary>
    ''' Same rows and arithmetic as the Maine routine, except that it takes no deposit hashtable.
    ''' Each deposit row instead calls GetTaxesDepositPaid with the year, the two dates, a
    ''' PR_Subject code and the state.
    ''' </summary>
    Friend Sub JournalReportStateWithholding_MS(ByRef subjtable3 As C1.C1Preview.RenderTable,
                                                        ByVal intYear As Integer,
                                                        ByVal datDate1 As Date,
                                                        ByVal datDate2 As Date,
                                                        ByVal strState As String,
                                                        ByVal dblStateWithholdingAmount As Decimal,
                                                        ByVal dblSUIRate As Decimal,
                                                        ByVal dblSUISubjectWages As Decimal,
                                                        ByVal dblSAUXRate1 As Decimal)

        With subjtable3
            .Cells(0, 0).Text = "Deduction Account - " + strState + " State Withholding"
            .Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
            .Cells(0, 2).Text = "Amount"
            .Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Center
            .Rows(0).Style.FontBold = True
            .Rows(0).Style.BackColor = System.Drawing.Color.LightGray

            .Cells(1, 0).Text = "Tax Provision for the Payroll"
            .Cells(1, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString

            .Cells(2, 0).Text = "Total Accrued"
            .Rows(2).Style.FontBold = True
            .Cells(2, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString

            .Cells(3, 0).Text = "Less:  Taxes Deposit Paid"
            ' Withholding deposits are requested with PR_Subject._SWT; the result is formatted and
            ' then parsed again in row 4, like the Maine hashtable value.
            .Cells(3, 2).Text = FormatNumber(GetTaxesDepositPaid(intYear, datDate1, datDate2, PR_Subject._SWT, strState, 0), 2)

            .Cells(4, 0).Text = "State Withholding Balance"
            .Cells(4, 2).Text = FormatNumber(Double.Parse(.Cells(2, 2).Text) - Double.Parse(.Cells(3, 2).Text), 2).ToString
            .Rows(4).Style.FontBold = True

            .Cells(5, 0).Text = "Deduction Account - Unemployment Comp. Expense (Employer)"

            .Cells(6, 0).Text = "Tax Provision for the Payroll @ " & CType(dblSUIRate, String) & "%"
            .Cells(6, 2).Text = FormatNumber(dblSUISubjectWages * dblSUIRate / 100, 2).ToString


            .Cells(7, 0).Text = "Tax Provision for the Payroll @ " & CType(dblSAUXRate1, String) & "%"
            .Cells(7, 2).Text = FormatNumber(dblSUISubjectWages * dblSAUXRate1 / 100, 2).ToString


            .Cells(8, 0).Text = "Total Accrued"
            .Cells(8, 2).Text = FormatNumber(Double.Parse(.Cells(6, 2).Text) + Double.Parse(.Cells(7, 2).Text), 2).ToString
            .Rows(8).Style.FontBold = True

            .Cells(9, 0).Text = "Less:  Taxes Deposit Paid"
            ' Unemployment deposits use the same call with PR_Subject._SUI, so the query runs
            ' twice per report section, once for each subject.
            .Cells(9, 2).Text = FormatNumber(GetTaxesDepositPaid(intYear, datDate1, datDate2, PR_Subject._SUI, strState, 0), 2)

            .Cells(10, 0).Text = "Unemployment Comp. Exp. (Employer) Balance"
            .Cells(10, 2).Text = FormatNumber(Double.Parse(.Cells(8, 2).Text) - Double.Parse(.Cells(9, 2).Text), 2).ToString
            .Rows(10).Style.FontBold = True

            .Cells(11, 0).Text = "Total Deduction Account (Due to) " & strState & " State"
            .Cells(11, 2).Text = FormatNumber(Double.Parse(.Cells(4, 2).Text) + Double.Parse(.Cells(10, 2).Text), 2).ToString
            .Rows(11).Style.FontBold = True


        End With

    End Sub

    ''' <summary>
    ''' Builds the Massachusetts layout, which inserts an extra accrual in row 2, shifting every
    ''' later row down by one so the table runs from row 0 to row 12. Deposits come from
    ''' htTaxDepositAmounts as in the Maine routine.
    ''' </summary>
    Friend Sub JournalReportStateWithholding_MA(ByRef subjtable3 As C1.C1Preview.RenderTable,
                                                        ByVal htTaxDepositAmounts As Hashtable,
                                                        ByVal intYear As Integer,
                                                        ByVal datDate1 As Date,
                                                        ByVal datDate2 As Date,
                                                        ByVal strState As String,
                                                        ByVal dblStateWithholdingAmount As Decimal,
                                                        ByVal dblSAUXRate As Decimal,
                                                        ByVal dblSOtherSubjectWages As Decimal,
                                                        ByVal dblSUIRate As Decimal,
                                                        ByVal dblSUISubjectWages As Decimal,
                                                        ByVal dblSOtherRate As Decimal)

        With subjtable3
            .Cells(0, 0).Text = "Deduction Account - " + strState + " State Withholding"
            .Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
            .Cells(0, 2).Text = "Amount"
            .Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Center
            .Rows(0).Style.FontBold = True
            .Rows(0).Style.BackColor = System.Drawing.Color.LightGray

            .Cells(1, 0).Text = "Tax Provision for the Payroll"
            .Cells(1, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString

            .Cells(2, 0).Text = "SUI subject Wages @ " & CType(dblSOtherRate, String) & "% (Not Subjected To State W/H)"
            ' The extra accrual applies dblSOtherRate as a percentage to dblSOtherSubjectWages,
            ' not to the SUI subject wages; 20000 at 0.5 gives 100.00.
            .Cells(2, 2).Text = FormatNumber(dblSOtherSubjectWages * dblSOtherRate / 100, 2).ToString

            .Cells(3, 0).Text = "Total Accrued"
            .Rows(3).Style.FontBold = True
            ' The withholding Decimal is converted to Double so it can be added to the parsed row
            ' 2 text; 1000.00 plus 100.00 gives 1100.00.
            .Cells(3, 2).Text = FormatNumber(Convert.ToDouble(dblStateWithholdingAmount) + Double.Parse(.Cells(2, 2).Text), 2).ToString

            .Cells(4, 0).Text = "Less:  Taxes Deposit Paid"
            .Cells(4, 2).Text = FormatNumber(htTaxDepositAmounts.Item(TaxAccountProperty.State_Withholding), 2)

            .Cells(5, 0).Text = "State Withholding Balance"
            ' Deposits in row 4 are subtracted from the combined accrual in row 3, so the extra
            ' accrual is included in the withholding balance.
            .Cells(5, 2).Text = FormatNumber(Double.Parse(.Cells(3, 2).Text) - Double.Parse(.Cells(4, 2).Text), 2).ToString
            .Rows(5).Style.FontBold = True

            .Cells(6, 0).Text = "Deduction Account - Unemployment Comp. Expense (Employer)"

            .Cells(7, 0).Text = "Tax Provision for the Payroll @ " & CType(dblSUIRate, String) & "%"
            .Cells(7, 2).Text = FormatNumber(dblSUISubjectWages * dblSUIRate / 100, 2).ToString

            ' The auxiliary rate is dblSAUXRate, and it is applied to dblSUISubjectWages, the same
            ' base as row 7.
            .Cells(8, 0).Text = "Tax Provision for the Payroll @ " & CType(dblSAUXRate, String) & "%"
            .Cells(8, 2).Text = FormatNumber(dblSUISubjectWages * dblSAUXRate / 100, 2).ToString

            .Cells(9, 0).Text = "Total Accrued"
            ' Rows 7 and 8 are summed from their display text, as in the other two routines.
            .Cells(9, 2).Text = FormatNumber(Double.Parse(.Cells(7, 2).Text) + Double.Parse(.Cells(8, 2).Text), 2).ToString
            .Rows(9).Style.FontBold = True

            .Cells(10, 0).Text = "Less:  Taxes Deposit Paid"
            .Cells(10, 2).Text = FormatNumber(htTaxDepositAmounts.Item(TaxAccountProperty.Unemployment_Compensation), 2)

            .Cells(11, 0).Text = "Unemployment Comp. Exp. (Employer) Balance"
            ' The unemployment balance subtracts the row 10 deposit from the row 9 total.
            .Cells(11, 2).Text = FormatNumber(Double.Parse(.Cells(9, 2).Text) - Double.Parse(.Cells(10, 2).Text), 2).ToString
            .Rows(11).Style.FontBold = True

            .Cells(12, 0).Text = "Total Deduction Account (Due to) " & strState & " State"
            ' The total due adds the withholding balance in row 5 to the unemployment balance in
            ' row 11, matching the shifted layout.
            .Cells(12, 2).Text = FormatNumber(Double.Parse(.Cells(5, 2).Text) + Double.Parse(.Cells(11, 2).Text), 2).ToString
            .Rows(12).Style.FontBold = True


        End With

    End Sub


#End Region


End Module
