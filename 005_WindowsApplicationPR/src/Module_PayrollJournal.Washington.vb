' Fills a thirteen-row state withholding summary for the payroll journal, with labels in column 0
' and two-decimal amounts in column 2. Each subtotal is computed by parsing the already formatted
' text of earlier cells, so rows must be written top to bottom, and totals add up exactly to the
' printed figures. The caller supplies the table, the deposit adjustments, the unemployment rates
' and the subject wages, while industrial insurance is fetched from Module_PayrollRegister for the
' date range.
Imports WELSANOR

Imports System.Drawing.Printing
Imports C1.C1Report
Imports C1.C1Preview
Imports System.Data.SqlServerCe

Partial Module Module_PayrollJournal

    ''' <summary>
    ''' The table is passed ByRef and must already have at least 13 rows and 3 columns, since cells
    ''' up to (12, 2) are written.
    ''' </summary>
    Friend Sub JournalReportStateWithholding_WA(ByRef subjtable3 As RenderTable, _
    ByVal htTaxDepositAmounts As Hashtable, ByVal intYear As Integer, ByVal datDate1 As Date, ByVal datDate2 As Date, _
    ByVal strState As String, _
    ByVal dblStateOtherAmount As Decimal, ByVal dblSUIRate As Decimal, ByVal dblSUISubjectWages As Decimal, ByVal dblSAUXRate As Decimal)

        Dim dblIFW As Decimal = 0

        subjtable3.Cells(0, 0).Text = "STATE OF " + strState + " WITHHOLDING"
        subjtable3.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        subjtable3.Cells(0, 2).Text = "AMOUNT"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Center
        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = System.Drawing.Color.LightGray

        subjtable3.Cells(1, 0).Text = "Industrial Insurance Withheld"
        ' This amount is computed here for the date range and state rather than passed in like the
        ' other withholding figure.
        dblIFW = Module_PayrollRegister.CalculateIndustrialInsurance_WA(datDate1, datDate2, strState, 0L)
        subjtable3.Cells(1, 2).Text = FormatNumber(dblIFW, 2).ToString

        subjtable3.Cells(2, 0).Text = "Consolidated Other Withholding"
        subjtable3.Cells(2, 2).Text = FormatNumber(dblStateOtherAmount, 2).ToString

        subjtable3.Cells(3, 0).Text = "Total Withheld"
        subjtable3.Rows(3).Style.FontBold = True
        ' Rereads the rounded cell texts, so the total equals the sum of the two displayed values,
        ' not of the unrounded decimals.
        subjtable3.Cells(3, 2).Text = FormatNumber((Double.Parse(subjtable3.Cells(1, 2).Text) + Double.Parse(subjtable3.Cells(2, 2).Text)), 2).ToString

        subjtable3.Cells(4, 0).Text = "Other Tax Adjustments (+/-)"
        subjtable3.Cells(4, 2).Text = FormatNumber(htTaxDepositAmounts.Item(5), 2)

        subjtable3.Cells(5, 0).Text = "Total Tax Deposit / (Payment)"
        ' The adjustment is subtracted, so an amount of 10.00 against 250.00 withheld shows
        ' 240.00.
        subjtable3.Cells(5, 2).Text = FormatNumber((Double.Parse(subjtable3.Cells(3, 2).Text) - Double.Parse(subjtable3.Cells(4, 2).Text)), 2).ToString
        subjtable3.Rows(5).Style.FontBold = True

        subjtable3.Cells(6, 0).Text = "Unemployment Compensation"

        subjtable3.Cells(7, 0).Text = "Unemployment Insurance @ " & CStr(dblSUIRate) & "%"
        ' Rates are percentages, so 10000 subject wages at 1.5 gives 10000 × 1.5 / 100 = 150.00.
        subjtable3.Cells(7, 2).Text = FormatNumber(dblSUISubjectWages * dblSUIRate / 100, 2).ToString

        subjtable3.Cells(8, 0).Text = "            SAUX @ " & CStr(dblSAUXRate) & "%"
        ' Uses the same subject wages base as the row above, so a 0.2 rate on 10000 gives 20.00.
        subjtable3.Cells(8, 2).Text = FormatNumber(dblSUISubjectWages * dblSAUXRate / 100, 2).ToString

        subjtable3.Cells(9, 0).Text = "Total Unemployment Deposit"
        subjtable3.Cells(9, 2).Text = FormatNumber((Double.Parse(subjtable3.Cells(7, 2).Text) + Double.Parse(subjtable3.Cells(8, 2).Text)), 2).ToString
        subjtable3.Rows(9).Style.FontBold = True

        subjtable3.Cells(10, 0).Text = "Other Tax Adjustments (+/-)"
        subjtable3.Cells(10, 2).Text = FormatNumber(htTaxDepositAmounts.Item(TaxAccountProperty.Unemployment_Compensation), 2)

        subjtable3.Cells(11, 0).Text = "Total Tax Deposit / (Payment)"
        ' Continuing the example, 150.00 + 20.00 = 170.00, less a 10.00 adjustment, gives 160.00.
        subjtable3.Cells(11, 2).Text = FormatNumber((Double.Parse(subjtable3.Cells(9, 2).Text) - Double.Parse(subjtable3.Cells(10, 2).Text)), 2).ToString
        subjtable3.Rows(11).Style.FontBold = True

        subjtable3.Cells(12, 0).Text = "TOTAL STATE OF " + strState + " WITHHOLDING"
        ' The grand total adds the two net deposit rows 5 and 11, so both adjustments are already
        ' applied.
        subjtable3.Cells(12, 2).Text = FormatNumber((Double.Parse(subjtable3.Cells(5, 2).Text) + Double.Parse(subjtable3.Cells(11, 2).Text)), 2).ToString
        subjtable3.Rows(12).Style.FontBold = True

    End Sub
End Module
