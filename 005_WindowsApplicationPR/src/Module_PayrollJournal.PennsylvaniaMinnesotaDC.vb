Imports System.data.SqlClient
Imports C1.C1Pdf
Imports C1.C1Preview
Imports C1.C1Report
Imports System.Math

Partial Module Module_PayrollJournal

#Region "Individual Journal Report for each state Withholding "

    Friend Sub JournalReportStateWithholding_PA(ByRef subjtable3 As C1.C1Preview.RenderTable, _
                                                 ByVal htTaxDepositAmounts As System.Collections.Hashtable, _
                                                 ByVal intYear As Integer, _
                                                 ByVal datDate1 As Date, _
                                                 ByVal datDate2 As Date, _
                                                 ByVal strState As String, _
                                                 ByVal dblStateWithholdingAmount As Decimal, _
                                                 ByVal dblSUIRate As Decimal, _
                                                 ByVal dblSUISubjectWages As Decimal, _
                                                 ByVal dblSAUXRate As Decimal, _
                                                 ByVal dblStateOtherSubjectWages_PA As Decimal)


        ' Row 0 is the header row: the title in column 0 and the "AMOUNT" caption in column 2,
        ' drawn bold on a light gray background.
        subjtable3.Cells(0, 0).Text = "*** SUBSEQUENT AMENDED WAGE REPORTS ONLY *** " & strState & " UPDATES : "
        subjtable3.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        subjtable3.Cells(0, 2).Text = "AMOUNT"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Center
        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray

        subjtable3.Cells(1, 0).Text = "1. TOTAL WITHHELD:"
        subjtable3.Cells(1, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString

        subjtable3.Cells(2, 0).Text = "2. TOTAL LIABILITY:"
        subjtable3.Rows(2).Style.FontBold = True
        ' Total liability is the withholding amount again; no other charges are added to it.
        subjtable3.Cells(2, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString

        subjtable3.Cells(3, 0).Text = "3. AMOUNTS PAID:"
        ' Deposits already made toward state withholding are looked up in the hashtable by the
        ' State_Withholding enum value.
        subjtable3.Cells(3, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.State_Withholding), 2)

        subjtable3.Cells(4, 0).Text = "4. BALANCE DUE:"
        subjtable3.Cells(4, 2).Text = FormatNumber((Double.Parse(subjtable3.Cells(1, 2).Text) - Double.Parse(subjtable3.Cells(3, 2).Text)), 2).ToString
        subjtable3.Rows(4).Style.FontBold = True

        ' Row 5 is a section heading with no amount in column 2.
        subjtable3.Cells(5, 0).Text = "OTHER UNEMPLOYMENT COMPENSATION STATE(S)"

        ' Rates are percentages, so the amount divides by 100. Example: wages 10,000 at 3.5 →
        ' 10000 × 3.5 / 100 = 350.00. The ".06%" floor appears only in the label text; the amount
        ' is not clamped to it.
        subjtable3.Cells(6, 0).Text = "5. SUI RATE : " + CStr(dblSUIRate) + "% BUT NOT LESS THAN .06%"
        subjtable3.Cells(6, 2).Text = FormatNumber(dblSUISubjectWages * dblSUIRate / 100, 2).ToString

        subjtable3.Cells(7, 0).Text = "6. SUTA DUMPING/SAURCHARGE RATE: " + CStr(dblSAUXRate) + "%"
        ' Only this Pennsylvania line uses the separate "other subject wages" base. Example: 8,000
        ' at 0.5% → 40.00.
        subjtable3.Cells(7, 2).Text = FormatNumber(dblStateOtherSubjectWages_PA * dblSAUXRate / 100, 2).ToString

        subjtable3.Cells(8, 0).Text = "7. TAX LIABILITY FOR OTHER UNEMPLOYMENT COMPENSATION STATE(S)"
        subjtable3.Cells(8, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(6, 2).Text) + Double.Parse(subjtable3.Cells(7, 2).Text), 2).ToString
        subjtable3.Rows(8).Style.FontBold = True

        subjtable3.Cells(9, 0).Text = "8. AMOUNT PAID FOR OTHER UNEMPLOYMENT COMPENSATION STATE(S)"
        ' Unemployment deposits come from the same hashtable under the Unemployment_Compensation
        ' key.
        subjtable3.Cells(9, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.Unemployment_Compensation), 2)

        subjtable3.Cells(10, 0).Text = "9. TOTAL OF OTHER UNEMPLOYMENT COMPENSATION STATE(S) BALANCE DUE:"
        subjtable3.Cells(10, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(8, 2).Text) - Double.Parse(subjtable3.Cells(9, 2).Text), 2).ToString
        subjtable3.Rows(10).Style.FontBold = True

        subjtable3.Cells(11, 0).Text = "TOTAL " & strState & " BALANCE DUE: (L4 + L9)"
        subjtable3.Cells(11, 2).Text = FormatNumber((Double.Parse(subjtable3.Cells(4, 2).Text) + Double.Parse(subjtable3.Cells(10, 2).Text)), 2).ToString
        subjtable3.Rows(11).Style.FontBold = True

    End Sub

    Friend Sub JournalReportStateWithholding_MN(ByRef subjtable3 As C1.C1Preview.RenderTable, _
                                                 ByVal htTaxDepositAmounts As System.Collections.Hashtable, _
                                                 ByVal intYear As Integer, _
                                                 ByVal datDate1 As Date, _
                                                 ByVal datDate2 As Date, _
                                                 ByVal strState As String, _
                                                 ByVal dblStateWithholdingAmount As Decimal, _
                                                 ByVal dblSUIRate As Decimal, _
                                                 ByVal dblSUISubjectWages As Decimal, _
                                                 ByVal dblSAUXRate As Decimal)


        subjtable3.Cells(0, 0).Text = "*** SUBSEQUENT AMENDED WAGE REPORTS ONLY *** " & strState & " UPDATES : "
        subjtable3.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        subjtable3.Cells(0, 2).Text = "AMOUNT"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Center
        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray

        subjtable3.Cells(1, 0).Text = "1. TOTAL WITHHELD:"
        subjtable3.Cells(1, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString

        subjtable3.Cells(2, 0).Text = "2. TOTAL LIABILITY:"
        subjtable3.Rows(2).Style.FontBold = True
        subjtable3.Cells(2, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString

        subjtable3.Cells(3, 0).Text = "3. AMOUNTS PAID:"
        subjtable3.Cells(3, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.State_Withholding), 2)

        subjtable3.Cells(4, 0).Text = "4. BALANCE DUE:"
        ' Depends on rows 1 and 3 already holding formatted numbers; reordering these assignments
        ' would parse empty or stale text.
        subjtable3.Cells(4, 2).Text = FormatNumber((Double.Parse(subjtable3.Cells(1, 2).Text) - Double.Parse(subjtable3.Cells(3, 2).Text)), 2).ToString
        subjtable3.Rows(4).Style.FontBold = True

        subjtable3.Cells(5, 0).Text = "OTHER UNEMPLOYMENT COMPENSATION STATE(S)"

        subjtable3.Cells(6, 0).Text = "5. SUI RATE : " + CStr(dblSUIRate) + "% BUT NOT LESS THAN .06%"
        subjtable3.Cells(6, 2).Text = FormatNumber(dblSUISubjectWages * dblSUIRate / 100, 2).ToString

        subjtable3.Cells(7, 0).Text = "6. SUTA DUMPING/SAURCHARGE RATE: " + CStr(dblSAUXRate) + "%"
        subjtable3.Cells(7, 2).Text = FormatNumber(dblSUISubjectWages * dblSAUXRate / 100, 2).ToString

        subjtable3.Cells(8, 0).Text = "7. TAX LIABILITY FOR OTHER UNEMPLOYMENT COMPENSATION STATE(S)"
        ' Rows 6 and 7 must both be filled before this sum is parsed from them.
        subjtable3.Cells(8, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(6, 2).Text) + Double.Parse(subjtable3.Cells(7, 2).Text), 2).ToString
        subjtable3.Rows(8).Style.FontBold = True

        subjtable3.Cells(9, 0).Text = "8. AMOUNT PAID FOR OTHER UNEMPLOYMENT COMPENSATION STATE(S)"
        subjtable3.Cells(9, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.Unemployment_Compensation), 2)

        subjtable3.Cells(10, 0).Text = "9. TOTAL OF OTHER UNEMPLOYMENT COMPENSATION STATE(S) BALANCE DUE:"
        subjtable3.Cells(10, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(8, 2).Text) - Double.Parse(subjtable3.Cells(9, 2).Text), 2).ToString
        subjtable3.Rows(10).Style.FontBold = True

        subjtable3.Cells(11, 0).Text = "TOTAL " & strState & " BALANCE DUE: (L4 + L9)"
        ' Row 11 combines the withholding balance (row 4) with the unemployment balance (row 10).
        subjtable3.Cells(11, 2).Text = FormatNumber((Double.Parse(subjtable3.Cells(4, 2).Text) + Double.Parse(subjtable3.Cells(10, 2).Text)), 2).ToString
        subjtable3.Rows(11).Style.FontBold = True

    End Sub

    Friend Sub JournalReportStateWithholding_DC(ByRef subjtable3 As C1.C1Preview.RenderTable, _
                                                 ByVal htTaxDepositAmounts As System.Collections.Hashtable, _
                                                 ByVal intYear As Integer, _
                                                 ByVal datDate1 As Date, _
                                                 ByVal datDate2 As Date, _
                                                 ByVal strState As String, _
                                                 ByVal dblStateWithholdingAmount As Decimal, _
                                                 ByVal dblSUIRate As Decimal, _
                                                 ByVal dblSUISubjectWages As Decimal, _
                                                 ByVal dblSAUXRate As Decimal)


        subjtable3.Cells(0, 0).Text = "*** SUBSEQUENT AMENDED WAGE REPORTS ONLY *** " & strState & " UPDATES : "
        subjtable3.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        subjtable3.Cells(0, 2).Text = "AMOUNT"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Center
        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray

        subjtable3.Cells(1, 0).Text = "1. TOTAL WITHHELD:"
        subjtable3.Cells(1, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString

        subjtable3.Cells(2, 0).Text = "2. TOTAL LIABILITY:"
        subjtable3.Rows(2).Style.FontBold = True
        subjtable3.Cells(2, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString

        subjtable3.Cells(3, 0).Text = "3. AMOUNTS PAID:"
        subjtable3.Cells(3, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.State_Withholding), 2)

        subjtable3.Cells(4, 0).Text = "4. BALANCE DUE:"
        ' A deposit larger than the amount withheld gives a negative balance here, and that
        ' balance carries into the total on row 11.
        subjtable3.Cells(4, 2).Text = FormatNumber((Double.Parse(subjtable3.Cells(1, 2).Text) - Double.Parse(subjtable3.Cells(3, 2).Text)), 2).ToString
        subjtable3.Rows(4).Style.FontBold = True

        subjtable3.Cells(5, 0).Text = "OTHER UNEMPLOYMENT COMPENSATION STATE(S)"

        subjtable3.Cells(6, 0).Text = "5. SUI RATE : " + CStr(dblSUIRate) + "% BUT NOT LESS THAN .06%  (MAX UI TAXABLE WAGE BASE IS : $9,769 (.217 x 44,800))"
        subjtable3.Cells(6, 2).Text = FormatNumber(dblSUISubjectWages * dblSUIRate / 100, 2).ToString

        subjtable3.Cells(7, 0).Text = "6. SUTA DUMPING/SAURCHARGE RATE: " + CStr(dblSAUXRate) + "%  (MAX UI TAXABLE WAGE BASE IS : $9,769 (.217 x 44,800))"
        ' The surcharge uses the SUI subject wages, as in the Minnesota routine.
        subjtable3.Cells(7, 2).Text = FormatNumber(dblSUISubjectWages * dblSAUXRate / 100, 2).ToString

        subjtable3.Cells(8, 0).Text = "7. TAX LIABILITY FOR OTHER UNEMPLOYMENT COMPENSATION STATE(S)"
        subjtable3.Cells(8, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(6, 2).Text) + Double.Parse(subjtable3.Cells(7, 2).Text), 2).ToString
        subjtable3.Rows(8).Style.FontBold = True

        subjtable3.Cells(9, 0).Text = "8. AMOUNT PAID FOR OTHER UNEMPLOYMENT COMPENSATION STATE(S)"
        subjtable3.Cells(9, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.Unemployment_Compensation), 2)

        subjtable3.Cells(10, 0).Text = "9. TOTAL OF OTHER UNEMPLOYMENT COMPENSATION STATE(S) BALANCE DUE:"
        subjtable3.Cells(10, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(8, 2).Text) - Double.Parse(subjtable3.Cells(9, 2).Text), 2).ToString
        subjtable3.Rows(10).Style.FontBold = True

        subjtable3.Cells(11, 0).Text = "TOTAL " & strState & " BALANCE DUE: (L4 + L9)"
        ' The final balance adds rows 4 and 10 and rounds again to two places.
        subjtable3.Cells(11, 2).Text = FormatNumber((Double.Parse(subjtable3.Cells(4, 2).Text) + Double.Parse(subjtable3.Cells(10, 2).Text)), 2).ToString
        subjtable3.Rows(11).Style.FontBold = True

    End Sub

    Friend Sub JournalReportState_SUI_With_One_Rate(ByRef subjtable3 As C1.C1Preview.RenderTable, _
                                                 ByVal htTaxDepositAmounts As System.Collections.Hashtable, _
                                                 ByVal intYear As Integer, _
                                                 ByVal datDate1 As Date, _
                                                 ByVal datDate2 As Date, _
                                                 ByVal strState As String, _
                                                 ByVal dblSUIRate As Decimal, _
                                                 ByVal dblSUISubjectWages As Decimal, _
                                                 ByVal dblSAUXRate As Decimal)

        subjtable3.Cells(0, 0).Text = "*** SUBSEQUENT AMENDED WAGE REPORTS ONLY *** " & strState & " UPDATES : "
        subjtable3.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        subjtable3.Cells(0, 2).Text = "AMOUNT"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Center
        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray


        subjtable3.Cells(1, 0).Text = "1. SUI RATE : BUT NOT LESS THAN .06%"
        subjtable3.Cells(1, 0).Text = "5. SUI RATE : " + CStr(dblSUIRate) + "% BUT NOT LESS THAN .06%"
        subjtable3.Cells(1, 2).Text = FormatNumber(dblSUISubjectWages * dblSUIRate / 100, 2).ToString

        ' Only these four state names give the surcharge row a label, each with its own fixed
        ' wage-base note. For any other strState, cell (2, 0) keeps whatever text it already had,
        ' while the amount in (2, 2) is still written.
        Select Case strState
            Case "NORTH DAKOTA"
                subjtable3.Cells(2, 0).Text = "6. SUTA DUMPING/SUBCHARGE RATE: " + CStr(dblSAUXRate) + "%  (MAX UI TAXABLE WAGE BASE IS : $20,642 (.447 x 46,200))"
            Case "DELAWARE"
                subjtable3.Cells(2, 0).Text = "6. SUTA DUMPING/SUBCHARGE RATE: " + CStr(dblSAUXRate) + "%  (MAX UI TAXABLE WAGE BASE IS : $13,026 (.2816 x 46,250))"
            Case "VERMONT"
                subjtable3.Cells(2, 0).Text = "6. SUTA DUMPING/SUBCHARGE RATE: " + CStr(dblSAUXRate) + "%  (MAX UI TAXABLE WAGE BASE IS : $19,548 (.423 x 46,200))"
            Case "MAHA"
                subjtable3.Cells(2, 0).Text = "6. SUTA DUMPING/SUBCHARGE RATE: " + CStr(dblSAUXRate) + "%  (MAX UI TAXABLE WAGE BASE IS : $10,312 (.2233 x 46,200))"
        End Select

        ' The surcharge uses the same wage base as the SUI line. Example: 20,000 at 0.25 → 50.00.
        subjtable3.Cells(2, 2).Text = FormatNumber(dblSUISubjectWages * dblSAUXRate / 100, 2).ToString

        subjtable3.Cells(3, 0).Text = "7. TAX LIABILITY FOR OTHER UNEMPLOYMENT COMPENSATION STATE(S)"
        ' Row 3 adds the parsed texts of rows 1 and 2, so both must already be filled.
        subjtable3.Cells(3, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(1, 2).Text) + Double.Parse(subjtable3.Cells(2, 2).Text), 2).ToString
        subjtable3.Rows(3).Style.FontBold = True

        subjtable3.Cells(4, 0).Text = "8. AMOUNT PAID FOR OTHER UNEMPLOYMENT COMPENSATION STATE(S)"
        ' Deposits already paid toward unemployment compensation, taken from the hashtable.
        subjtable3.Cells(4, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.Unemployment_Compensation), 2)

        subjtable3.Cells(5, 0).Text = "9. TOTAL OF " & strState & " OTHER UNEMPLOYMENT COMPENSATION STATE(S) BALANCE DUE:"
        ' Balance due = row 3 − row 4. This layout has no combined total row because no
        ' withholding section is drawn.
        subjtable3.Cells(5, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(3, 2).Text) - Double.Parse(subjtable3.Cells(4, 2).Text), 2).ToString
        subjtable3.Rows(5).Style.FontBold = True

    End Sub

#End Region

End Module
