' Totals FUTA wage figures for the 940 form over a date range and writes them into the form's text
' boxes and arrays. Two LINQ queries read pay-type rows and pre-tax deduction rows for non-1099
' employees. The rows are merged, sorted by check date and grouped by employee. Each employee's
' FUTA wages are capped at the limit, and the capped part is spread over calendar quarters in
' myDoubleMonthArray and over states in the myTextBoxArray3 boxes by SUI code. The arrays and
' state boxes are added to rather than reset, so they keep whatever they held before the call.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid
Imports System.Data

Partial Class PR_940_20
    Inherits C1.Win.C1Ribbon.C1RibbonForm
    ''' <summary>
    ''' Reads checks dated from datFirstDay through datLastDay inclusive. Any exception ends the
    ''' method through the empty Catch, so text boxes 28, 57 and 58 are written only when every row
    ''' was processed, while quarter and state values already added stay changed.
    ''' </summary>
    Private Sub Get940SubjestWagesInformation(ByVal datFirstDay As Date, ByVal datLastDay As Date)
        ' Per-employee wage cap; every capped figure below stops at this value.
        Dim decAmount940limit As Decimal = Utility.g_dblMaxAmount940Limit
        ' Sum over all employees of FUTA wages above the cap, shown in TextBox58.
        Dim dec940LimitOver As Decimal = 0
        Dim decTotal As Decimal = 0
        Dim decTotalWages As Decimal = 0
        Dim decFirstQuarter As Decimal = 0
        Dim decSecondQuarter As Decimal = 0
        Dim decThirdQuarter As Decimal = 0
        Dim decFourthQuarter As Decimal = 0
        ' Form-wide totals across all employees: every counted amount, and the amounts not subject
        ' to FUTA.
        Dim decTotalAmount As Decimal = 0
        Dim decTotalTaxable As Decimal = 0
        Dim decTotalNonTaxable As Decimal = 0
        ' Holds the calendar quarter, 1 to 4, not a month.
        Dim intMonth As Integer
        Dim intIndex As Integer
        Dim db As New MyDatabaseContext(Utility.g_strConnectionString)
        ' The queries here only read, so change tracking is turned off.
        db.ObjectTrackingEnabled = False
        Try
                ' Pay-type rows: only checks of CheckType 2 whose pay line is flagged PayType,
                ' joined to the pay type for its FUTA flag.
                Dim list = (From p In db.PR_PayInformation Join pt In db.PR_PayType
                           On p.IdDescription Equals pt.IdDescription
                        Where (p.Main_CheckRegister.CheckDate >= datFirstDay And p.Main_CheckRegister.CheckDate <= datLastDay AndAlso
                               p.Main_CheckRegister.CheckType.Equals(2) And p.PayType And
                               p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099)
                        Select New With {.empID = p.Main_CheckRegister.IdEmployee, p.Main_CheckRegister.CheckDate, p.Id,
                                               p.SUICode, pt.FUTA, p.PayType, p.TaxMethod, p.TotalAmount, .EmployeeSUI = p.Main_CheckRegister.PR_EmployeeInfo.SUI,
                                               .EmployeeFUTA = p.Main_CheckRegister.PR_EmployeeInfo.FUTA})

                ' Pre-tax deduction rows use the same filters but PayType False, joined to the
                ' deduction table for its FUTA flag; both projections have the same anonymous
                ' shape, so they can be unioned.
                Dim list2 = (From p In db.PR_PayInformation Join pt In db.PR_PreTaxDeduction
                           On p.IdDescription Equals pt.IdDescription
                        Where (p.Main_CheckRegister.CheckDate >= datFirstDay And p.Main_CheckRegister.CheckDate <= datLastDay AndAlso
                               p.Main_CheckRegister.CheckType.Equals(2) And p.PayType = False And
                               p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099)
                        Select New With {.empID = p.Main_CheckRegister.IdEmployee, p.Main_CheckRegister.CheckDate, p.Id,
                                               p.SUICode, pt.FUTA, p.PayType, p.TaxMethod, p.TotalAmount, .EmployeeSUI = p.Main_CheckRegister.PR_EmployeeInfo.SUI,
                                               .EmployeeFUTA = p.Main_CheckRegister.PR_EmployeeInfo.FUTA})

                ' Declared As Object, so the loops below are late-bound.
                Dim list3 As Object
                ' Count runs the second query once to decide whether the union is needed; with no
                ' deductions only the pay rows are used.
                If list2.Count = 0 Then
                    list3 = list.OrderBy(Function(y) y.CheckDate).GroupBy(Function(p) p.empID)
                Else
                    list3 = list.Union(list2).OrderBy(Function(y) y.CheckDate).GroupBy(Function(p) p.empID)
                End If


                ' Each group holds one employee's rows. The quarter capping relies on those rows
                ' coming in check-date order, because the cap is taken up by the earliest wages.
                For Each obj In list3
                    ' Per-employee figures restart for each group, while the form-wide totals and
                    ' the arrays keep adding.
                    decTotalWages = 0
                    decFirstQuarter = 0
                    decSecondQuarter = 0
                    decThirdQuarter = 0
                    decFourthQuarter = 0

                    ' decTotal is the employee's running FUTA wages and never goes above the cap;
                    ' its value before the current row decides how much of that row still fits.
                    decTotal = 0
                    For Each x In obj
                        intMonth = DatePart(DateInterval.Quarter, x.CheckDate)
                        If x.PayType Then
                                ' A row counts as FUTA wages only when both the employee and the
                                ' pay type are FUTA-subject; otherwise the whole amount goes to
                                ' the non-taxable total.
                                If x.EmployeeFUTA AndAlso x.FUTA Then
                                    decTotalWages = decTotalWages + x.TotalAmount
                                    Select Case intMonth
                                        Case 1
                                            ' Once decTotal reaches the cap, later rows add
                                            ' nothing to any quarter. When a row crosses the cap,
                                            ' the quarter is set so all four quarters sum to
                                            ' exactly the cap; e.g. cap 7000 with Q1 rows of 5000
                                            ' and then 3000 gives Q1 5000 and then 7000.
                                            If decTotal < decAmount940limit Then
                                                If ((decTotal + x.TotalAmount) > decAmount940limit) Then
                                                    decFirstQuarter = decAmount940limit
                                                Else
                                                    decFirstQuarter = decFirstQuarter + x.TotalAmount
                                                End If
                                            End If
                                        Case 2
                                            If decTotal < decAmount940limit Then
                                                If ((decTotal + x.TotalAmount) > decAmount940limit) Then
                                                    ' Example: cap 7000, Q1 holds 4000 and decTotal is
                                                    ' 4000; a Q2 row of 5000 crosses the cap, so Q2
                                                    ' becomes 3000 and Q1 plus Q2 equal 7000.
                                                    decSecondQuarter = decAmount940limit - decFirstQuarter
                                                Else
                                                    decSecondQuarter = decSecondQuarter + x.TotalAmount
                                                End If
                                            End If
                                        Case 3
                                            If decTotal < decAmount940limit Then
                                                If ((decTotal + x.TotalAmount) > decAmount940limit) Then
                                                    decThirdQuarter = decAmount940limit - (decFirstQuarter + decSecondQuarter)
                                                Else
                                                    decThirdQuarter = decThirdQuarter + x.TotalAmount
                                                End If
                                            End If
                                        Case 4
                                            If decTotal < decAmount940limit Then
                                                If ((decTotal + x.TotalAmount) > decAmount940limit) Then
                                                    decFourthQuarter = decAmount940limit - (decFirstQuarter + decSecondQuarter + decThirdQuarter)
                                                Else
                                                    decFourthQuarter = decFourthQuarter + x.TotalAmount
                                                End If
                                            End If
                                    End Select
                                    ' State taxable wages are also kept to the cap, using the same
                                    ' pre-row decTotal as the quarters.
                                    If x.EmployeeSUI Then
                                        If decTotal < decAmount940limit Then
                                            ' The SUI code is upper-cased and looked up in
                                            ' listState, and its position selects the state's
                                            ' boxes. A code not in listState gives -1, the
                                            ' indexing throws, and the Catch ends the method.
                                            intIndex = listState.IndexOf(x.SUICode.ToString.ToUpper)
                                            myTextBoxArray6(intIndex).Text = "X"

                                            ' The state box text doubles as the running total
                                            ' across employees: an empty box counts as zero,
                                            ' otherwise its formatted value is parsed back and
                                            ' added to.
                                            If myTextBoxArray3(intIndex).Text.Length = 0 Then
                                                decTotalTaxable = 0
                                            Else
                                                decTotalTaxable = Decimal.Parse(myTextBoxArray3(intIndex).Text)
                                            End If
                                            ' When the row crosses the cap, only the headroom left
                                            ' under it is added; e.g. decTotal 6500, cap 7000 and
                                            ' a row of 1000 add 500.
                                            If (decTotal + x.TotalAmount) > decAmount940limit Then
                                                decTotalTaxable = decTotalTaxable + (decAmount940limit - decTotal)
                                                myTextBoxArray3(intIndex).Text = FormatNumber(decTotalTaxable, 2)
                                            Else
                                                decTotalTaxable = decTotalTaxable + x.TotalAmount
                                                myTextBoxArray3(intIndex).Text = FormatNumber(decTotalTaxable, 2)
                                            End If

                                        End If
                                    End If
                                    ' Updated after the quarter and state steps because both use
                                    ' the pre-row total to find the remaining headroom.
                                    If (decTotal + x.TotalAmount) > decAmount940limit Then
                                        decTotal = decAmount940limit
                                    Else
                                        decTotal = decTotal + x.TotalAmount
                                    End If
                                Else
                                    decTotalNonTaxable = decTotalNonTaxable + x.TotalAmount
                                End If
                                ' Every pay-type row counts toward the total amount, whether it is
                                ' FUTA-subject or not.
                                decTotalAmount = decTotalAmount + x.TotalAmount
                        ElseIf x.TaxMethod = 2 Then
                                ' Deductions with TaxMethod 2 add their absolute amount to the
                                ' non-taxable total only when the employee is FUTA-subject and the
                                ' deduction is not; they never reach the total amount or the
                                ' quarters.
                                If x.EmployeeFUTA AndAlso Not x.FUTA Then
                                    decTotalNonTaxable = decTotalNonTaxable + Math.Abs(x.TotalAmount)
                                End If
                        Else
                                ' All other deduction rows go through the same capping, quarter
                                ' and state steps as pay-type rows.
                                If x.EmployeeFUTA AndAlso x.FUTA Then
                                    decTotalWages = decTotalWages + x.TotalAmount
                                    Select Case intMonth
                                        Case 1
                                            If decTotal < decAmount940limit Then
                                                If ((decTotal + x.TotalAmount) > decAmount940limit) Then
                                                    decFirstQuarter = decAmount940limit
                                                Else
                                                    decFirstQuarter = decFirstQuarter + x.TotalAmount
                                                End If
                                            End If
                                        Case 2
                                            If decTotal < decAmount940limit Then
                                                If ((decTotal + x.TotalAmount) > decAmount940limit) Then
                                                    decSecondQuarter = decAmount940limit - decFirstQuarter
                                                Else
                                                    decSecondQuarter = decSecondQuarter + x.TotalAmount
                                                End If
                                            End If
                                        Case 3
                                            If decTotal < decAmount940limit Then
                                                If ((decTotal + x.TotalAmount) > decAmount940limit) Then
                                                    decThirdQuarter = decAmount940limit - (decFirstQuarter + decSecondQuarter)
                                                Else
                                                    decThirdQuarter = decThirdQuarter + x.TotalAmount
                                                End If
                                            End If
                                        Case 4
                                            If decTotal < decAmount940limit Then
                                                If ((decTotal + x.TotalAmount) > decAmount940limit) Then
                                                    decFourthQuarter = decAmount940limit - (decFirstQuarter + decSecondQuarter + decThirdQuarter)
                                                Else
                                                    decFourthQuarter = decFourthQuarter + x.TotalAmount
                                                End If
                                            End If
                                    End Select
                                    If x.EmployeeSUI Then
                                        If decTotal < decAmount940limit Then
                                            intIndex = listState.IndexOf(x.SUICode.ToString.ToUpper)
                                            myTextBoxArray6(intIndex).Text = "X"

                                            If myTextBoxArray3(intIndex).Text.Length = 0 Then
                                                decTotalTaxable = 0
                                            Else
                                                decTotalTaxable = Decimal.Parse(myTextBoxArray3(intIndex).Text)
                                            End If
                                            If (decTotal + x.TotalAmount) > decAmount940limit Then
                                                decTotalTaxable = decTotalTaxable + (decAmount940limit - decTotal)
                                                myTextBoxArray3(intIndex).Text = FormatNumber(decTotalTaxable, 2)
                                            Else
                                                decTotalTaxable = decTotalTaxable + x.TotalAmount
                                                myTextBoxArray3(intIndex).Text = FormatNumber(decTotalTaxable, 2)
                                            End If
                                        End If
                                    End If
                                    If (decTotal + x.TotalAmount) > decAmount940limit Then
                                        decTotal = decAmount940limit
                                    Else
                                        decTotal = decTotal + x.TotalAmount
                                    End If
                                Else
                                    decTotalNonTaxable = decTotalNonTaxable + x.TotalAmount
                                End If
                                ' As with pay rows, deductions reaching this branch add their
                                ' signed amount to the total amount.
                                decTotalAmount = decTotalAmount + x.TotalAmount
                        End If

                    Next
                    ' Uses the uncapped decTotalWages; e.g. wages of 9000 with a cap of 7000 add
                    ' 2000.
                    If decTotalWages > decAmount940limit Then
                        dec940LimitOver = dec940LimitOver + (decTotalWages - decAmount940limit)
                    End If

                    ' Capped quarter amounts are added to the form-level array, with indexes 0 to
                    ' 3 for quarters 1 to 4.
                    myDoubleMonthArray(0) = myDoubleMonthArray(0) + decFirstQuarter
                    myDoubleMonthArray(1) = myDoubleMonthArray(1) + decSecondQuarter
                    myDoubleMonthArray(2) = myDoubleMonthArray(2) + decThirdQuarter
                    myDoubleMonthArray(3) = myDoubleMonthArray(3) + decFourthQuarter
                Next
                ' Form-wide totals are written only after all employees are processed.
                TextBox28.Text = FormatNumber(decTotalAmount, 2)
                TextBox57.Text = FormatNumber(decTotalNonTaxable, 2)
                TextBox58.Text = FormatNumber(dec940LimitOver, 2)
        Catch ex As Exception
        End Try
    End Sub
End Class
