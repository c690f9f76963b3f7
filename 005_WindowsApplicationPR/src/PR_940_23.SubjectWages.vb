
' Computes FUTA-subject wages for a date range and writes the results into the form's text boxes
' and quarter array. The one method reads paid checks through two queries, one for pay items and
' one for pre-tax deductions. It merges them and walks each employee's rows in check-date order.
' For each employee it keeps a running total capped at g_dblMaxAmount940Limit, splits the capped
' amount into four quarter buckets and adds per-state wages into myTextBoxArray3, indexed through
' listState. The shared form state it writes (myDoubleMonthArray, the text box arrays and
' TextBox28/57/58) is only added to or overwritten, so its starting contents come from elsewhere
' in the form.
Partial Class PR_940_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' datFirstDay and datLastDay are both inclusive bounds on CheckDate. Nothing is returned:
    ''' results land in form controls. Any exception is shown in a message box and stops the rest of
    ''' the pass.
    ''' </summary>
    Private Sub Get940SubjestWagesInformation(ByVal datFirstDay As Date, ByVal datLastDay As Date)
        Dim dec_total_940_wages, dec_wages_per_employee, dec_maxwage As Decimal
        Dim dec_wages_1st_qt_per_employee As Decimal
        Dim dec_wages_2nd_qt_per_employee As Decimal
        Dim dec_wages_3rd_qt_per_employee As Decimal
        Dim dec_wages_4th_qt_per_employee As Decimal
        ' The _indivi, _cor and _93_adjustment totals start at zero here and are never reset in
        ' the loop, so they sum over all employees, unlike the per-employee values reset at the
        ' top of each group.
        Dim dec_total_940_wages_indivi As Decimal
        Dim dec_total_940_wages_cor As Decimal
        Dim dec_total_93_adjustment As Decimal
        Dim dec_total_pretax_deduction As Decimal
        Dim dec_exempt_per_employee As Decimal
        Dim dec_state_wages As Decimal
        Dim flag_wages_per_employee As Boolean
        Dim intMonth As Integer
        Dim intStateIndex As Integer

        ' Change tracking is switched off because this method only reads rows, so LINQ to SQL
        ' skips change bookkeeping for what it returns.
        Dim dbContext = New MyDatabaseContext(g_strConnectionString)
        dbContext.ObjectTrackingEnabled = False
        ' dec_maxwage is the per-employee wage cap. No employee adds more than this to the quarter
        ' buckets or to the capped state wages.
        dec_maxwage = g_dblMaxAmount940Limit

        Try
            ' Pay items are rows whose PayType flag is true, on checks with CheckType 2 dated
            ' inside the range, excluding 1099 employees. They are joined to PR_PayType for the
            ' item's FUTA and SUI flags. EmployeeFUTA is the employee-level flag and FUTA is the
            ' item-level one; both are tested below.
            Dim queryPay = From p In dbContext.PR_PayInformation
                           Join pt In dbContext.PR_PayType
                               On p.IdDescription Equals pt.IdDescription
                           Where p.Main_CheckRegister.CheckDate >= datFirstDay And p.Main_CheckRegister.CheckDate <= datLastDay AndAlso
                               p.Main_CheckRegister.CheckType.Equals(2) And p.PayType And
                               p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                           Order By p.Main_CheckRegister.CheckDate
                           Select empID = p.Main_CheckRegister.IdEmployee, CheckDate = p.Main_CheckRegister.CheckDate, p.Id, p.SUICode, pt.FUTA, pt.SUI, p.PayType,
                               p.TaxMethod, p.TotalAmount, EmployeeSUI = p.Main_CheckRegister.PR_EmployeeInfo.SUI, EmployeeFUTA = p.Main_CheckRegister.PR_EmployeeInfo.FUTA

            ' Pre-tax deductions use the same filter with PayType false, joined to
            ' PR_PreTaxDeduction. Its Select must name the same fields with the same types in the
            ' same order as queryPay, or the Union below cannot combine them.
            Dim queryPT = From p In dbContext.PR_PayInformation
                          Join pt In dbContext.PR_PreTaxDeduction
                              On p.IdDescription Equals pt.IdDescription
                          Where p.Main_CheckRegister.CheckDate >= datFirstDay And p.Main_CheckRegister.CheckDate <= datLastDay AndAlso
                              p.Main_CheckRegister.CheckType.Equals(2) And p.PayType = False And
                              p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                          Order By p.Main_CheckRegister.CheckDate
                          Select empID = p.Main_CheckRegister.IdEmployee, CheckDate = p.Main_CheckRegister.CheckDate, p.Id, p.SUICode, pt.FUTA, pt.SUI, p.PayType,
                              p.TaxMethod, p.TotalAmount, EmployeeSUI = p.Main_CheckRegister.PR_EmployeeInfo.SUI, EmployeeFUTA = p.Main_CheckRegister.PR_EmployeeInfo.FUTA

            ' Because query is declared As Object, the loop is late bound. Members of sd and p
            ' such as p.TotalAmount are resolved at run time, so a renamed field in either Select
            ' fails only when this runs, inside the Try.
            Dim query As Object
            ' Count runs a separate database query. With no deductions, the pay rows are grouped
            ' directly on top of queryPay's own Order By. Otherwise the union is sorted by
            ' CheckDate again, since Union gives no combined order. The walk below needs oldest
            ' checks first, because the earliest ones use up the cap.
            If queryPT.Count = 0 Then
                query = queryPay.GroupBy(Function(p) p.empID)
            Else
                query = queryPay.Union(queryPT).OrderBy(Function(p) p.CheckDate).GroupBy(Function(p) p.empID)
            End If

            ' Each iteration handles one employee; sd is that employee's group of pay and
            ' deduction rows.
            For Each sd In query
                ' Per-employee state restarts at zero for each group, because the running total,
                ' the flag and the quarter buckets only have meaning within one employee.
                dec_total_940_wages = 0
                dec_exempt_per_employee = 0
                dec_total_pretax_deduction = 0
                dec_wages_1st_qt_per_employee = 0
                dec_wages_2nd_qt_per_employee = 0
                dec_wages_3rd_qt_per_employee = 0
                dec_wages_4th_qt_per_employee = 0
                dec_wages_per_employee = 0
                ' flag_wages_per_employee turns True once a quarter bucket has been filled to the
                ' cap. After that no bucket grows for this employee, even in later quarters.
                flag_wages_per_employee = False

                For Each p In sd
                    ' intMonth holds the quarter number 1 to 4, not a month, and it picks the
                    ' bucket in the Select Case blocks.
                    intMonth = DatePart(DateInterval.Quarter, CDate(p.CheckDate))
                    ' Three paths follow: pay items, TaxMethod 2 deductions and other deductions.
                    ' The first and third treat an amount almost the same way when both FUTA flags
                    ' are set.
                    If p.PayType Then
                        ' The amount counts toward taxable wages only when both the employee and
                        ' the pay type are FUTA; otherwise the Else below records it as exempt.
                        If p.EmployeeFUTA AndAlso p.FUTA Then
                            dec_total_940_wages = dec_total_940_wages + p.TotalAmount
                            ' While the running total stays at or below the cap, each quarter case
                            ' adds the item in full. On the item that crosses the cap, the bucket
                            ' gets what remains of the cap after the earlier quarters' buckets.
                            ' Example with a cap of 7000: Q1 wages are 5000, then a 3000 Q2 check
                            ' arrives. Since 5000 + 3000 > 7000, the Q2 bucket becomes 7000 - 5000
                            ' = 2000 and the flag is set.
                            Select Case intMonth
                                Case 1
                                    If flag_wages_per_employee Then
                                    Else
                                        If dec_wages_per_employee < dec_maxwage Then
                                            If dec_wages_per_employee + p.TotalAmount > dec_maxwage Then
                                                ' In the first quarter there is no earlier bucket,
                                                ' so setting the bucket to the cap is the same as
                                                ' adding the unused remainder.
                                                dec_wages_1st_qt_per_employee = dec_maxwage
                                                flag_wages_per_employee = True
                                            Else
                                                dec_wages_1st_qt_per_employee = dec_wages_1st_qt_per_employee + p.TotalAmount
                                            End If
                                        End If
                                    End If
                                Case 2
                                    If flag_wages_per_employee Then
                                    Else
                                        If dec_wages_per_employee < dec_maxwage Then
                                            If dec_wages_per_employee + p.TotalAmount > dec_maxwage Then
                                                dec_wages_2nd_qt_per_employee = dec_maxwage - dec_wages_1st_qt_per_employee
                                                flag_wages_per_employee = True
                                            Else
                                                dec_wages_2nd_qt_per_employee = dec_wages_2nd_qt_per_employee + p.TotalAmount
                                            End If
                                        End If
                                    End If
                                Case 3
                                    If flag_wages_per_employee Then
                                    Else
                                        If dec_wages_per_employee < dec_maxwage Then
                                            If dec_wages_per_employee + p.TotalAmount > dec_maxwage Then
                                                dec_wages_3rd_qt_per_employee = dec_maxwage - (dec_wages_1st_qt_per_employee + dec_wages_2nd_qt_per_employee)
                                                flag_wages_per_employee = True
                                            Else
                                                dec_wages_3rd_qt_per_employee = dec_wages_3rd_qt_per_employee + p.TotalAmount
                                            End If
                                        End If
                                    End If
                                Case 4
                                    If flag_wages_per_employee Then
                                    Else
                                        If dec_wages_per_employee < dec_maxwage Then
                                            If dec_wages_per_employee + p.TotalAmount > dec_maxwage Then
                                                dec_wages_4th_qt_per_employee = dec_maxwage - (dec_wages_1st_qt_per_employee + dec_wages_2nd_qt_per_employee + dec_wages_3rd_qt_per_employee)
                                                flag_wages_per_employee = True
                                            Else
                                                dec_wages_4th_qt_per_employee = dec_wages_4th_qt_per_employee + p.TotalAmount
                                            End If
                                        End If
                                    End If
                            End Select

                            ' State wages are capped the same way. The state matching SUICode gets
                            ' an X in myTextBoxArray6, and its myTextBoxArray3 total grows by at
                            ' most the part of the cap still unused. In the example above, the Q2
                            ' check adds 2000 to its state, not 3000.
                            If p.EmployeeFUTA Then
                                If dec_wages_per_employee < dec_maxwage Then
                                    ' IndexOf on the upper-cased code gives the index shared by
                                    ' both text box arrays. A code missing from listState gives
                                    ' -1, and the array access then throws into the Catch.
                                    intStateIndex = listState.IndexOf(p.SUICode.ToString().ToUpper())
                                    myTextBoxArray6(intStateIndex).Text = "X"
                                    ' The running state total lives in the text box itself: it is
                                    ' parsed, added to and written back with two decimals. An
                                    ' empty box counts as zero, and the text must stay parseable
                                    ' by Decimal.Parse under the current culture.
                                    If myTextBoxArray3(intStateIndex).Text.Length = 0 Then
                                        dec_state_wages = 0
                                    Else
                                        dec_state_wages = Decimal.Parse(myTextBoxArray3(intStateIndex).Text)
                                    End If
                                    If dec_wages_per_employee + p.TotalAmount > dec_maxwage Then
                                        dec_state_wages = dec_state_wages + (dec_maxwage - dec_wages_per_employee)
                                        myTextBoxArray3(intStateIndex).Text = FormatNumber(dec_state_wages, 2)
                                    Else
                                        dec_state_wages = dec_state_wages + p.TotalAmount
                                        myTextBoxArray3(intStateIndex).Text = FormatNumber(dec_state_wages, 2)
                                    End If
                                End If
                            End If

                            ' The running total is advanced last, after the bucket and state steps
                            ' have used its value from before this item, and it is clamped at the
                            ' cap.
                            If dec_wages_per_employee + p.TotalAmount > dec_maxwage Then
                                dec_wages_per_employee = dec_maxwage
                            Else
                                dec_wages_per_employee = dec_wages_per_employee + p.TotalAmount
                            End If
                        Else
                            ' Non-FUTA pay goes to the exempt totals: dec_total_940_wages_cor
                            ' across all employees and dec_exempt_per_employee for this one.
                            dec_total_940_wages_cor = dec_total_940_wages_cor + p.TotalAmount
                            dec_exempt_per_employee = dec_exempt_per_employee + p.TotalAmount
                        End If
                        ' Every pay item, taxable or not, is added to the overall payments total
                        ' shown in TextBox28.
                        dec_total_940_wages_indivi = dec_total_940_wages_indivi + p.TotalAmount
                    Else
                        ' A TaxMethod 2 deduction affects these totals only when the employee is
                        ' FUTA and the deduction itself is not FUTA-subject.
                        If p.TaxMethod = 2 Then
                            If p.EmployeeFUTA AndAlso Not p.FUTA Then
                                ' The exempt totals get the absolute value.
                                ' dec_total_pretax_deduction keeps the signed amount, which is
                                ' later added to the excess adjustment.
                                dec_total_940_wages_cor = dec_total_940_wages_cor + Math.Abs(p.TotalAmount)
                                dec_exempt_per_employee = dec_exempt_per_employee + Math.Abs(p.TotalAmount)
                                dec_total_pretax_deduction = dec_total_pretax_deduction + p.TotalAmount
                                ' These quarter cases take p.TotalAmount as stored. Unlike the pay
                                ' path, crossing the cap does not set the flag, and
                                ' dec_wages_per_employee is never advanced by these rows.
                                Select Case intMonth
                                    Case 1
                                        If flag_wages_per_employee Then
                                        Else
                                            If dec_wages_per_employee < dec_maxwage Then
                                                If dec_wages_per_employee + p.TotalAmount > dec_maxwage Then
                                                    dec_wages_1st_qt_per_employee = dec_maxwage
                                                    flag_wages_per_employee = True
                                                Else
                                                    dec_wages_1st_qt_per_employee = dec_wages_1st_qt_per_employee + p.TotalAmount
                                                End If
                                            End If
                                        End If
                                    Case 2
                                        If flag_wages_per_employee Then
                                        Else
                                            If dec_wages_per_employee < dec_maxwage Then
                                                If dec_wages_per_employee + p.TotalAmount > dec_maxwage Then
                                                    dec_wages_2nd_qt_per_employee = dec_maxwage - dec_wages_1st_qt_per_employee
                                                Else
                                                    dec_wages_2nd_qt_per_employee = dec_wages_2nd_qt_per_employee + p.TotalAmount
                                                End If
                                            End If
                                        End If
                                    Case 3
                                        If flag_wages_per_employee Then
                                        Else
                                            If dec_wages_per_employee < dec_maxwage Then
                                                If dec_wages_per_employee + p.TotalAmount > dec_maxwage Then
                                                    dec_wages_3rd_qt_per_employee = dec_maxwage - (dec_wages_1st_qt_per_employee + dec_wages_2nd_qt_per_employee)
                                                Else
                                                    dec_wages_3rd_qt_per_employee = dec_wages_3rd_qt_per_employee + p.TotalAmount
                                                End If
                                            End If
                                        End If
                                    Case 4
                                        If flag_wages_per_employee Then
                                        Else
                                            If dec_wages_per_employee < dec_maxwage Then
                                                If dec_wages_per_employee + p.TotalAmount > dec_maxwage Then
                                                    dec_wages_4th_qt_per_employee = dec_maxwage - (dec_wages_1st_qt_per_employee + dec_wages_2nd_qt_per_employee + dec_wages_3rd_qt_per_employee)
                                                Else
                                                    dec_wages_4th_qt_per_employee = dec_wages_4th_qt_per_employee + p.TotalAmount
                                                End If
                                            End If
                                        End If
                                End Select
                            End If
                            ' The state total gets the signed deduction amount, with no cap check
                            ' and no mark in myTextBoxArray6.
                            If p.EmployeeFUTA AndAlso Not p.FUTA Then
                                intStateIndex = listState.IndexOf(p.SUICode.ToString().ToUpper())
                                If myTextBoxArray3(intStateIndex).Text.Length = 0 Then
                                    dec_state_wages = 0
                                Else
                                    dec_state_wages = Decimal.Parse(myTextBoxArray3(intStateIndex).Text)
                                End If
                                dec_state_wages = dec_state_wages + p.TotalAmount
                                myTextBoxArray3(intStateIndex).Text = FormatNumber(dec_state_wages, 2)
                            End If
                        Else
                            ' Other deductions follow the pay path: taxable when both FUTA flags
                            ' are set and exempt otherwise, with the same capping of buckets,
                            ' state wages and running total.
                            If p.EmployeeFUTA AndAlso p.FUTA Then
                                dec_total_940_wages = dec_total_940_wages + p.TotalAmount
                                Select Case intMonth
                                    Case 1
                                        If flag_wages_per_employee Then
                                        Else
                                            If dec_wages_per_employee < dec_maxwage Then
                                                If dec_wages_per_employee + p.TotalAmount > dec_maxwage Then
                                                    ' In this path only the first-quarter crossing sets
                                                    ' the flag. Crossings in later quarters fill the
                                                    ' bucket but leave the flag False.
                                                    dec_wages_1st_qt_per_employee = dec_maxwage
                                                    flag_wages_per_employee = True
                                                Else
                                                    dec_wages_1st_qt_per_employee = dec_wages_1st_qt_per_employee + p.TotalAmount
                                                End If
                                            End If
                                        End If
                                    Case 2
                                        If flag_wages_per_employee Then
                                        Else
                                            If dec_wages_per_employee < dec_maxwage Then
                                                If dec_wages_per_employee + p.TotalAmount > dec_maxwage Then
                                                    dec_wages_2nd_qt_per_employee = dec_maxwage - dec_wages_1st_qt_per_employee
                                                Else
                                                    dec_wages_2nd_qt_per_employee = dec_wages_2nd_qt_per_employee + p.TotalAmount
                                                End If
                                            End If
                                        End If
                                    Case 3
                                        If flag_wages_per_employee Then
                                        Else
                                            If dec_wages_per_employee < dec_maxwage Then
                                                If dec_wages_per_employee + p.TotalAmount > dec_maxwage Then
                                                    dec_wages_3rd_qt_per_employee = dec_maxwage - (dec_wages_1st_qt_per_employee + dec_wages_2nd_qt_per_employee)
                                                Else
                                                    dec_wages_3rd_qt_per_employee = dec_wages_3rd_qt_per_employee + p.TotalAmount
                                                End If
                                            End If
                                        End If
                                    Case 4
                                        If flag_wages_per_employee Then
                                        Else
                                            If dec_wages_per_employee < dec_maxwage Then
                                                If dec_wages_per_employee + p.TotalAmount > dec_maxwage Then
                                                    dec_wages_4th_qt_per_employee = dec_maxwage - (dec_wages_1st_qt_per_employee + dec_wages_2nd_qt_per_employee + dec_wages_3rd_qt_per_employee)
                                                Else
                                                    dec_wages_4th_qt_per_employee = dec_wages_4th_qt_per_employee + p.TotalAmount
                                                End If
                                            End If
                                        End If
                                End Select

                                If p.EmployeeFUTA Then
                                    If dec_wages_per_employee < dec_maxwage Then
                                        intStateIndex = listState.IndexOf(p.SUICode.ToString().ToUpper())
                                        myTextBoxArray6(intStateIndex).Text = "X"
                                        If myTextBoxArray3(intStateIndex).Text.Length = 0 Then
                                            dec_state_wages = 0
                                        Else
                                            dec_state_wages = Decimal.Parse(myTextBoxArray3(intStateIndex).Text)
                                        End If
                                        If dec_wages_per_employee + p.TotalAmount > dec_maxwage Then
                                            dec_state_wages = dec_state_wages + (dec_maxwage - dec_wages_per_employee)
                                            myTextBoxArray3(intStateIndex).Text = FormatNumber(dec_state_wages, 2)
                                        Else
                                            dec_state_wages = dec_state_wages + p.TotalAmount
                                            myTextBoxArray3(intStateIndex).Text = FormatNumber(dec_state_wages, 2)
                                        End If
                                    End If
                                End If

                                ' This is the same clamp as in the pay path, done after the state
                                ' step so that step sees the total from before this item.
                                If dec_wages_per_employee + p.TotalAmount > dec_maxwage Then
                                    dec_wages_per_employee = dec_maxwage
                                Else
                                    dec_wages_per_employee = dec_wages_per_employee + p.TotalAmount
                                End If
                            Else
                                ' Exempt amounts are added as stored here, not as absolute values
                                ' as in the TaxMethod 2 path.
                                dec_total_940_wages_cor = dec_total_940_wages_cor + p.TotalAmount
                                dec_exempt_per_employee = dec_exempt_per_employee + p.TotalAmount
                            End If
                            ' Deductions outside TaxMethod 2 are counted in the overall payments
                            ' total just like pay items.
                            dec_total_940_wages_indivi = dec_total_940_wages_indivi + p.TotalAmount
                        End If
                    End If
                Next p

                ' dec_total_940_wages is the uncapped taxable sum, so the part over the cap is the
                ' excess. Example: 10000 taxable with a cap of 7000 adds 3000 to the adjustment.
                If dec_total_940_wages > dec_maxwage Then
                    If dec_total_pretax_deduction = 0 Then
                        dec_total_93_adjustment = dec_total_93_adjustment + (dec_total_940_wages - dec_maxwage)
                    Else
                        ' When pre-tax deductions exist, their signed total is added on top of the
                        ' excess. The branch above is the same formula with that total at zero.
                        dec_total_93_adjustment = dec_total_93_adjustment + (dec_total_940_wages - dec_maxwage) + dec_total_pretax_deduction
                    End If
                End If

                ' Indexes 0 to 3 of myDoubleMonthArray receive quarters 1 to 4. This method only
                ' adds to it, so whatever it held before carries over.
                myDoubleMonthArray(0) = myDoubleMonthArray(0) + dec_wages_1st_qt_per_employee
                myDoubleMonthArray(1) = myDoubleMonthArray(1) + dec_wages_2nd_qt_per_employee
                myDoubleMonthArray(2) = myDoubleMonthArray(2) + dec_wages_3rd_qt_per_employee
                myDoubleMonthArray(3) = myDoubleMonthArray(3) + dec_wages_4th_qt_per_employee
            Next

            ' The three summary boxes are set only after every employee is processed. An earlier
            ' exception leaves them untouched, while the state boxes and myDoubleMonthArray may
            ' already hold partial sums.
            TextBox28.Text = FormatNumber(dec_total_940_wages_indivi, 2)
            TextBox57.Text = FormatNumber(dec_total_940_wages_cor, 2)
            TextBox58.Text = FormatNumber(dec_total_93_adjustment, 2)
        Catch ex As Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
End Class
