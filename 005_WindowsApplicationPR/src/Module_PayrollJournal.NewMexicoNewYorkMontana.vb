' Fills a twelve-row state tax section of the payroll journal subreport for New Mexico, New York
' and Montana, and sums income flagged for workers compensation from a SQL Server Compact
' database. Each state routine writes labels in column 0 and amounts in column 2. Later rows work
' out their totals by parsing back the formatted amount text of earlier rows, so rows must be
' filled in ascending order and every total builds on two-decimal rounded figures. The three
' routines share one layout: withholding liability less withholding deposits, then employer taxes
' less unemployment deposits, then a grand total; only row 7 differs between states. Option Strict
' Off lets Object values from the hashtable and the data reader enter arithmetic and formatting
' without explicit casts.
Option Strict Off
Option Explicit On

Imports System.Data.SqlServerCe
Imports C1.C1Preview

Partial Module Module_PayrollJournal
    ' render output to subreport table
    Friend Sub JournalReportStateWithholding_NM(ByRef subjtable3 As RenderTable, htTaxDepositAmounts As Hashtable, intYear As Integer, datDate1 As Date, datDate2 As Date, strState As String, dblStateWithholdingAmount As Decimal, dblSUIRate As Decimal, dblSUISubjectWages As Decimal, dblSAUXRate1 As Decimal)
        ' The caller supplies the table; this routine sets only the text and styles of rows 0
        ' through 11, and leaves column 1 empty in every row. A Decimal initialised to Nothing
        ' starts at 0.
        Dim dblLessState As Decimal = Nothing

        subjtable3.Cells(0, 0).Text = "State Tax Liability for " & strState & " "
        subjtable3.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        subjtable3.Cells(0, 2).Text = "Expense"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Center
        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray
        ' Total State Tax
        subjtable3.Cells(1, 0).Text = "Total State Tax"
        ' Rows 1 and 2 show the same withholding amount; row 2 is the bolded liability line that
        ' the balance in row 4 reads back.
        subjtable3.Cells(1, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        subjtable3.Cells(2, 0).Text = "Total State Tax Liability"
        ' bold
        subjtable3.Rows(2).Style.FontBold = True
        subjtable3.Cells(2, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        subjtable3.Cells(3, 0).Text = "Less State Tax Deposited to Date"
        ' The deposit amount is looked up in the hashtable by tax account key, and the Object
        ' result is formatted directly.
        subjtable3.Cells(3, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.State_Withholding), 2)
        subjtable3.Cells(4, 0).Text = "State Tax 941 Income Tax - Withholding Balance Due"
        ' The balance is taken from the displayed text of rows 2 and 3, not from the raw inputs.
        ' For example, 3,000.00 less 2,500.00 gives 500.00. Double.Parse uses the current culture,
        ' which accepts the group separators that FormatNumber inserts.
        subjtable3.Cells(4, 2).Text = FormatNumber((Double.Parse(subjtable3.Cells(2, 2).Text) - Double.Parse(subjtable3.Cells(3, 2).Text)), 2).ToString
        subjtable3.Rows(4).Style.FontBold = True
        subjtable3.Cells(5, 0).Text = "State Employer Taxes Due"
        subjtable3.Cells(6, 0).Text = "UI - Unemployment Insurance (" & dblSUIRate & "%)"
        ' The SUI rate is a percentage, so it is divided by 100: wages of 50,000 at 2.5 give
        ' 1,250.00.
        subjtable3.Cells(6, 2).Text = FormatNumber(dblSUISubjectWages * dblSUIRate / 100, 2).ToString
        subjtable3.Cells(7, 0).Text = "Workers Comp"
        ' The result of CalculateWC_NM is halved and then multiplied by 2.3, so a return of 1,000
        ' becomes 1,150.00.
        dblLessState = CalculateWC_NM(datDate1, datDate2, strState, 0) / 2 * 2.3
        subjtable3.Cells(7, 2).Text = FormatNumber(dblLessState, 2).ToString
        subjtable3.Cells(8, 0).Text = "State Employer Taxes Balance Due"
        ' The employer subtotal adds the rounded unemployment and workers comp figures from rows 6
        ' and 7.
        subjtable3.Cells(8, 2).Text = FormatNumber((Double.Parse(subjtable3.Cells(6, 2).Text) + Double.Parse(subjtable3.Cells(7, 2).Text)), 2).ToString
        subjtable3.Rows(8).Style.FontBold = True
        subjtable3.Cells(9, 0).Text = "Less Deposits to Date"
        ' Only the Unemployment_Compensation deposits are subtracted, even though row 8 combines
        ' both employer lines.
        subjtable3.Cells(9, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.Unemployment_Compensation), 2)
        subjtable3.Cells(10, 0).Text = "State Employer Taxes Remaining Balance"
        subjtable3.Cells(10, 2).Text = FormatNumber((Double.Parse(subjtable3.Cells(8, 2).Text) - Double.Parse(subjtable3.Cells(9, 2).Text)), 2).ToString
        subjtable3.Rows(10).Style.FontBold = True
        subjtable3.Cells(11, 0).Text = "Total State Taxes Due for " & strState & " "
        ' The grand total adds the withholding balance in row 4 to the employer remaining balance
        ' in row 10. Both may be negative when deposits exceed the amounts due.
        subjtable3.Cells(11, 2).Text = FormatNumber((Double.Parse(subjtable3.Cells(4, 2).Text) + Double.Parse(subjtable3.Cells(10, 2).Text)), 2).ToString
        subjtable3.Rows(11).Style.FontBold = True

    End Sub

    ''' <summary>
    ''' Adds up curIncome across tblPayInfo rows that have bitWorkersComp set, match the state, and
    ''' have a pay period lying wholly inside the given dates. An employee ID of 0 means all
    ''' employees; any other value limits the sum to that employee. The function returns 0 when no
    ''' rows match.
    ''' </summary>
    Private Function CalculateWorkersCompensation_NM(datFirstDay As Date, datLastDay As Date, strState As String, lngEmployeeID As Long) As Decimal
        Dim decTotal As Decimal = Nothing
        Dim sql As String = String.Empty
        If lngEmployeeID = 0 Then
            sql = "SELECT curIncome, curBonus, curOvertimePay, curSickPay, " _
                & "curVacationPay, dblHoursWorked, curSpecialSort " _
                & "FROM tblPayInfo WHERE bitWorkersComp <> 0 AND tblPayInfo.strState = @strState" _
                & " AND tblPayInfo.datPayStartDate >= @datFirstDay" _
                & " AND tblPayInfo.datPayEndDate <= @datLastDay"
        Else
            ' This branch adds the employee filter. The parameter added further down must stay in
            ' step with whichever query text is chosen here.
            sql = "SELECT curIncome, curBonus, curOvertimePay, curSickPay, " _
                & "curVacationPay, dblHoursWorked, curSpecialSort " _
                & "FROM tblPayInfo WHERE bitWorkersComp <> 0 AND " _
                & "tblPayInfo.strState = @strState" _
                & " AND tblPayInfo.datPayStartDate >= @datFirstDay" _
                & " AND tblPayInfo.datPayEndDate <= @datLastDay" _
                & " AND tblPayInfo.lngEmployeeID = @lngEmployeeID"
        End If
        Using cnnBalance As New SqlCeConnection(g_strConnectionString),
            cmdBalance As New SqlCeCommand(sql, cnnBalance)
            ' A Nothing state is sent as an empty string, so the parameter always has a value; it
            ' then matches only rows whose state is empty.
            cmdBalance.Parameters.AddWithValue("@strState", If(strState, String.Empty))
            ' .Date drops any time of day, so both bounds are passed as midnight of their day.
            cmdBalance.Parameters.AddWithValue("@datFirstDay", datFirstDay.Date)
            cmdBalance.Parameters.AddWithValue("@datLastDay", datLastDay.Date)
            ' The employee parameter is added only when the query contains @lngEmployeeID,
            ' mirroring the branch that built the SQL text.
            If lngEmployeeID <> 0 Then
                cmdBalance.Parameters.AddWithValue("@lngEmployeeID", lngEmployeeID)
            End If
            ' Open sits outside the Try, so a connection failure goes to the caller instead of the
            ' message box.
            cnnBalance.Open()
            Try
                Using rsBalance As SqlCeDataReader = cmdBalance.ExecuteReader
                    Do While rsBalance.Read()
                        ' The column value comes back as Object and is converted to Decimal
                        ' implicitly under Option Strict Off. Only curIncome is summed; the other
                        ' selected columns are read but not used.
                        decTotal += rsBalance.Item("curIncome")
                    Loop
                End Using
            Catch ex As Exception
                ' A failure while reading is shown to the user rather than rethrown, and the
                ' function goes on to return whatever had been summed before the error.
                MsgBox(ex.Message)
            Finally
                ' The connection is closed here as well as disposed by the enclosing Using block.
                cnnBalance.Close()
            End Try
        End Using
        Return decTotal
    End Function

    ''' <summary>
    ''' renders certain reports to subreport table in Journal Entry report. NY
    ''' </summary>
    Friend Sub JournalReportStateWithholding_NY(ByRef subjtable3 As RenderTable, htTaxDepositAmounts As Hashtable, intYear As Integer, datDate1 As Date, datDate2 As Date, strState As String, dblStateWithholdingAmount As Decimal, dblSUIRate As Decimal, dblSUISubjectWages As Decimal, dblSAUXRate1 As Decimal)
        ' Follows the same row layout and read-back arithmetic as the New Mexico routine. Row 7
        ' here is the MCT rate applied to the SUI subject wages, not a workers comp figure.
        subjtable3.Cells(0, 0).Text = "State Tax Liability for " & strState & " "
        subjtable3.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        subjtable3.Cells(0, 2).Text = "Expense"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Center
        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray
        ' Total State Tax
        subjtable3.Cells(1, 0).Text = "Total State Tax"
        subjtable3.Cells(1, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        subjtable3.Cells(2, 0).Text = "Total State Tax Liability"
        ' bold
        subjtable3.Rows(2).Style.FontBold = True
        subjtable3.Cells(2, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        subjtable3.Cells(3, 0).Text = "Less State Tax Deposited to Date"
        subjtable3.Cells(3, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.State_Withholding), 2)
        subjtable3.Cells(4, 0).Text = "State Tax 941 Income Tax - Withholding Balance Due"
        ' The balance subtracts the deposit text in row 3 from the liability text in row 2, so the
        ' rounding of both displayed figures carries into the result.
        subjtable3.Cells(4, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(2, 2).Text) - Double.Parse(subjtable3.Cells(3, 2).Text), 2).ToString
        subjtable3.Rows(4).Style.FontBold = True
        subjtable3.Cells(5, 0).Text = "State Employer Taxes Due"
        subjtable3.Cells(6, 0).Text = "UI - Unemployment Insurance (" & dblSUIRate & "%)"
        subjtable3.Cells(6, 2).Text = FormatNumber(dblSUISubjectWages * dblSUIRate / 100, 2).ToString
        subjtable3.Cells(7, 0).Text = "MCT - Mass Transit (" & dblSAUXRate1 & "%)"
        ' MCT uses the same wage base as unemployment insurance. Wages of 50,000 at 0.34 give
        ' 170.00.
        subjtable3.Cells(7, 2).Text = FormatNumber(dblSUISubjectWages * dblSAUXRate1 / 100, 2).ToString
        subjtable3.Cells(8, 0).Text = "State Employer Taxes Balance Due"
        subjtable3.Cells(8, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(6, 2).Text) + Double.Parse(subjtable3.Cells(7, 2).Text), 2).ToString
        subjtable3.Rows(8).Style.FontBold = True
        subjtable3.Cells(9, 0).Text = "Less Deposits to Date"
        ' Deposits come only from the Unemployment_Compensation entry, yet they are taken from the
        ' combined UI and MCT subtotal in row 8.
        subjtable3.Cells(9, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.Unemployment_Compensation), 2)
        subjtable3.Cells(10, 0).Text = "State Employer Taxes Remaining Balance"
        subjtable3.Cells(10, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(8, 2).Text) - Double.Parse(subjtable3.Cells(9, 2).Text), 2).ToString
        subjtable3.Rows(10).Style.FontBold = True
        subjtable3.Cells(11, 0).Text = "Total State Taxes Due for " & strState & " "
        ' The grand total adds row 4 and row 10 as read back from their formatted text.
        subjtable3.Cells(11, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(4, 2).Text) + Double.Parse(subjtable3.Cells(10, 2).Text), 2).ToString
        subjtable3.Rows(11).Style.FontBold = True

    End Sub

    ''' <summary>
    ''' renders certain reports to subreport table in Journal Entry report. MT
    ''' </summary>
    Friend Sub JournalReportStateWithholding_MT(ByRef subjtable3 As RenderTable, htTaxDepositAmounts As Hashtable, intYear As Integer, datDate1 As Date, datDate2 As Date, strState As String, dblStateWithholdingAmount As Decimal, dblSUIRate As Decimal, dblSUISubjectWages As Decimal, dblSAUXRate1 As Decimal)
        ' Follows the same layout as the other state routines, with row 7 set to the WET rate
        ' applied to the SUI subject wages.
        subjtable3.Cells(0, 0).Text = "State Tax Liability for " & strState & " "
        subjtable3.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        subjtable3.Cells(0, 2).Text = "Expense"
        subjtable3.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Center
        subjtable3.Rows(0).Style.FontBold = True
        subjtable3.Rows(0).Style.BackColor = Color.LightGray
        ' Total State Tax
        subjtable3.Cells(1, 0).Text = "Total State Tax"
        subjtable3.Cells(1, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        subjtable3.Cells(2, 0).Text = "Total State Tax Liability"
        ' bold
        subjtable3.Rows(2).Style.FontBold = True
        subjtable3.Cells(2, 2).Text = FormatNumber(dblStateWithholdingAmount, 2).ToString
        subjtable3.Cells(3, 0).Text = "Less State Tax Deposited to Date"
        subjtable3.Cells(3, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.State_Withholding), 2)
        subjtable3.Cells(4, 0).Text = "State Tax 941 Income Tax - Withholding Balance Due"
        subjtable3.Cells(4, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(2, 2).Text) - Double.Parse(subjtable3.Cells(3, 2).Text), 2).ToString
        subjtable3.Rows(4).Style.FontBold = True
        subjtable3.Cells(5, 0).Text = "State Employer Taxes Due"
        subjtable3.Cells(6, 0).Text = "UI - Unemployment Insurance (" & dblSUIRate & "%)"
        subjtable3.Cells(6, 2).Text = FormatNumber(dblSUISubjectWages * dblSUIRate / 100, 2).ToString
        subjtable3.Cells(7, 0).Text = "WET - Worker Training (" & dblSAUXRate1 & "%)"
        ' WET is worked out like UI: wages times rate divided by 100, so 40,000 at 0.18 gives
        ' 72.00.
        subjtable3.Cells(7, 2).Text = FormatNumber(dblSUISubjectWages * dblSAUXRate1 / 100, 2).ToString
        subjtable3.Cells(8, 0).Text = "State Employer Taxes Balance Due"
        subjtable3.Cells(8, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(6, 2).Text) + Double.Parse(subjtable3.Cells(7, 2).Text), 2).ToString
        subjtable3.Rows(8).Style.FontBold = True
        subjtable3.Cells(9, 0).Text = "Less Deposits to Date"
        subjtable3.Cells(9, 2).Text = FormatNumber(htTaxDepositAmounts(TaxAccountProperty.Unemployment_Compensation), 2)
        subjtable3.Cells(10, 0).Text = "State Employer Taxes Remaining Balance"
        ' The remaining balance subtracts the unemployment deposits from the combined UI and WET
        ' subtotal in row 8.
        subjtable3.Cells(10, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(8, 2).Text) - Double.Parse(subjtable3.Cells(9, 2).Text), 2).ToString
        subjtable3.Rows(10).Style.FontBold = True
        subjtable3.Cells(11, 0).Text = "Total State Taxes Due for " & strState & " "
        ' Row 11 must be written last, because it reads the finished text of rows 4 and 10.
        subjtable3.Cells(11, 2).Text = FormatNumber(Double.Parse(subjtable3.Cells(4, 2).Text) + Double.Parse(subjtable3.Cells(10, 2).Text), 2).ToString
        subjtable3.Rows(11).Style.FontBold = True

    End Sub

End Module
