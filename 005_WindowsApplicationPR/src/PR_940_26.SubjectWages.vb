
' Computes the wage figures for the 940 form from the database and writes them into this form's
' controls. It reads final checks in a date range for employees who are not 1099, from both pay
' items and pre-tax deductions. It groups the rows by employee in check-date order. For each
' employee it caps FUTA-subject wages at the global 940 limit and spreads the capped amount over
' the four quarters. It also adds each state's share to that state's text boxes. The quarter
' totals, state text boxes and module arrays accumulate across employees and are never cleared in
' this method, so they hold whatever they contained before the call.
Partial Friend Class PR_940_26
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub Get940SubjestWagesInformation(ByVal datFirstDay As Date, ByVal datLastDay As Date)
        Dim p As Decimal
        Dim tmpQ, tmpQX, tmpSubject, tmpWagesExtra, tmpExempt, tmpQSUI, tmpQSUIX, tmpQFUTA, tmpQFUTAX, s, SSA As Decimal

        s = 0
        tmpQ = 0
        p = 0
        tmpQX = 0
        tmpQSUI = 0
        tmpQSUIX = 0
        tmpQFUTA = 0
        tmpQFUTAX = 0
        tmpSubject = 0
        tmpWagesExtra = 0
        tmpExempt = 0
        SSA = 0

        ' Change tracking is turned off because the queries only read; nothing is written back
        ' through this context.
        Dim db As New MyDatabaseContext(g_strConnectionString)
        db.ObjectTrackingEnabled = False

        ' decMax is the cap on FUTA-subject wages for each employee; all quarter buckets and state
        ' shares for one employee together stop at this amount.
        Dim decMax As Decimal = g_dblMaxAmount940Limit

        Try
            ' Pay rows are those with PayType True. Their FUTA and SUI flags come from the pay
            ' type, and only checks with CheckType 2 inside the date range count.
            Dim RegQuery = From PayInfo In db.PR_PayInformation
                            Join PayTp In db.PR_PayType On PayInfo.IdDescription Equals PayTp.IdDescription
                            Where PayInfo.Main_CheckRegister.CheckDate >= datFirstDay And PayInfo.Main_CheckRegister.CheckDate <= datLastDay _
                                    AndAlso PayInfo.Main_CheckRegister.CheckType.Equals(2) And PayInfo.PayType And PayInfo.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                            Order By PayInfo.Main_CheckRegister.CheckDate
                            Select empID = PayInfo.Main_CheckRegister.IdEmployee, PayInfo.Main_CheckRegister.CheckDate, PayInfo.Id, PayInfo.SUICode,
                            PayTp.FUTA, PayTp.SUI, PayInfo.PayType, PayInfo.TaxMethod, PayInfo.TotalAmount, EmployeeSUI = PayInfo.Main_CheckRegister.PR_EmployeeInfo.SUI, EmployeeFUTA = PayInfo.Main_CheckRegister.PR_EmployeeInfo.FUTA

            ' Pre-tax deduction rows are those with PayType False, with FUTA and SUI flags taken
            ' from the deduction definition. The projection has the same member names and order as
            ' RegQuery, which is what lets the two be combined with Union.
            Dim DedQuery = From PayInfo In db.PR_PayInformation
                            Join PreTaxDed In db.PR_PreTaxDeduction On PayInfo.IdDescription Equals PreTaxDed.IdDescription
                            Where PayInfo.Main_CheckRegister.CheckDate >= datFirstDay And PayInfo.Main_CheckRegister.CheckDate <= datLastDay _
                                    AndAlso PayInfo.Main_CheckRegister.CheckType.Equals(2) And PayInfo.PayType = False And PayInfo.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                            Order By PayInfo.Main_CheckRegister.CheckDate
                            Select empID = PayInfo.Main_CheckRegister.IdEmployee, PayInfo.Main_CheckRegister.CheckDate, PayInfo.Id, PayInfo.SUICode,
                            PreTaxDed.FUTA, PreTaxDed.SUI, PayInfo.PayType, PayInfo.TaxMethod, PayInfo.TotalAmount, EmployeeSUI = PayInfo.Main_CheckRegister.PR_EmployeeInfo.SUI, EmployeeFUTA = PayInfo.Main_CheckRegister.PR_EmployeeInfo.FUTA

            Dim groupbyQuery As Object
            ' Count runs a query of its own. Union has set semantics, so the combined sequence
            ' must be re-sorted by date: the capping below depends on each employee's rows
            ' arriving in check-date order.
            If DedQuery.Count = 0 Then
                groupbyQuery = RegQuery.GroupBy(Function(a) a.empID)
            Else
                groupbyQuery = RegQuery.Union(DedQuery).OrderBy(Function(a) a.CheckDate).GroupBy(Function(a) a.empID)
            End If

            ' i and j are Object, so every member access below (j.CheckDate, j.TotalAmount and so
            ' on) is resolved by late binding at run time.
            Dim i As Object
            For Each i In groupbyQuery

                ' These accumulators are per employee. s, SSA and tmpWagesExtra are not reset
                ' here, so they total across all employees.
                tmpSubject = 0
                tmpQX = 0
                tmpExempt = 0
                tmpQFUTA = 0
                tmpQFUTAX = 0
                tmpQSUI = 0
                tmpQSUIX = 0
                tmpQ = 0

                ' sw is set once an employee's cap has been reached inside a quarter bucket; after
                ' that no bucket for that employee grows.
                Dim sw As Boolean = False

                Dim j As Object
                For Each j In i

                    ' DatePart gives 1 to 4. Quarter 1 to 4 amounts go into tmpQFUTA, tmpQFUTAX,
                    ' tmpQSUI and tmpQSUIX in that order.
                    Dim Qyt As Integer = DatePart(DateInterval.Quarter, j.CheckDate)

                    If (j.PayType) Then
                        ' Not binds more loosely than =, yet both readings reduce to EmployeeFUTA
                        ' AndAlso FUTA. The branch is taken only when both the employee and the
                        ' pay type are subject to FUTA.
                        If (Not (j.EmployeeFUTA AndAlso j.FUTA) = False) Then
                            tmpSubject += j.TotalAmount

                            If Qyt = 1 Then
                                If sw = True Then
                                Else
                                    ' tmpQ still holds the capped total before this row, so each
                                    ' bucket receives at most the room left under decMax.
                                    If tmpQ < decMax Then
                                        If (tmpQ + j.TotalAmount) > decMax Then
                                            tmpQFUTA = decMax
                                            sw = True
                                        Else
                                            tmpQFUTA += j.TotalAmount
                                        End If
                                    End If
                                End If
                            ElseIf Qyt = 2 Then
                                If sw = True Then
                                Else
                                    If tmpQ < decMax Then
                                        If (tmpQ + j.TotalAmount) > decMax Then
                                            ' The crossing quarter takes whatever is left under
                                            ' the cap. Example: decMax 7000, Q1 bucket 5500, a Q2
                                            ' row of 4000; 5500 + 4000 exceeds 7000, so tmpQFUTAX
                                            ' becomes 1500 and the buckets sum to exactly 7000.
                                            tmpQFUTAX = decMax - tmpQFUTA
                                            sw = True
                                        Else
                                            tmpQFUTAX += j.TotalAmount
                                        End If
                                    End If
                                End If
                            ElseIf Qyt = 3 Then
                                If sw = True Then
                                Else
                                    If tmpQ < decMax Then
                                        If (tmpQ + j.TotalAmount) > decMax Then
                                            tmpQSUI = decMax - (tmpQFUTA + tmpQFUTAX)
                                            sw = True
                                        Else
                                            tmpQSUI += j.TotalAmount
                                        End If
                                    End If
                                End If
                            ElseIf Qyt = 4 Then
                                If sw = True Then
                                Else
                                    If tmpQ < decMax Then
                                        If (tmpQ + j.TotalAmount) > decMax Then
                                            tmpQSUIX = decMax - (tmpQFUTA + tmpQFUTAX + tmpQSUI)
                                            sw = True
                                        Else
                                            tmpQSUIX += j.TotalAmount
                                        End If
                                    End If
                                End If
                            End If

                            If j.EmployeeFUTA Then
                                If tmpQ < decMax Then
                                    ' The upper-cased SUI code is looked up in listState, and its
                                    ' position selects the matching row in myTextBoxArray6 and
                                    ' myTextBoxArray3.
                                    Dim d As Integer = listState.IndexOf(j.SUICode.ToString.ToUpper())
                                    myTextBoxArray6(d).Text = "*"

                                    ' The state text box holds a running total across employees.
                                    ' An empty box starts at 0; otherwise its formatted text is
                                    ' parsed back before the new share is added.
                                    If myTextBoxArray3(d).Text.Length = 0 Then
                                        p = 0
                                    Else
                                        p = Decimal.Parse(myTextBoxArray3(d).Text)
                                    End If

                                    ' Only the room under the cap is added. With the same numbers
                                    ' as above, the state total gains 7000 - 5500 = 1500 rather
                                    ' than 4000.
                                    If (tmpQ + j.TotalAmount) > decMax Then
                                        p += decMax - tmpQ
                                        myTextBoxArray3(d).Text = FormatNumber(p, 2)
                                    Else
                                        p += j.TotalAmount
                                        myTextBoxArray3(d).Text = FormatNumber(p, 2)
                                    End If
                                End If
                            End If

                            ' tmpQ is updated only after the bucket and state share for this row
                            ' are taken. Updating it earlier would make the crossing test and the
                            ' remaining-room arithmetic use the wrong base.
                            If (tmpQ + j.TotalAmount) > decMax Then
                                tmpQ = decMax
                            Else
                                tmpQ += j.TotalAmount
                            End If

                        Else
                            ' Wages not subject to FUTA go to s, the exempt total shown in
                            ' TextBox57.
                            s += j.TotalAmount
                            tmpQX += j.TotalAmount
                        End If
                        ' SSA counts every pay row, whether or not it is subject to FUTA.
                        SSA += j.TotalAmount
                    Else
                        ' For TaxMethod 2, the row counts as exempt only when the employee is
                        ' subject to FUTA and the deduction's FUTA flag is off. s takes the
                        ' absolute value, but tmpExempt keeps the signed amount. These rows are
                        ' not added to SSA.
                        If j.TaxMethod = 2 Then
                            If (Not (j.EmployeeFUTA AndAlso Not j.FUTA) = False) Then
                                s += Math.Abs(j.TotalAmount)
                                tmpQX += Math.Abs(j.TotalAmount)
                                tmpExempt += j.TotalAmount
                            End If
                        Else
                            If (Not (j.EmployeeFUTA AndAlso j.FUTA) = False) Then
                                ' This is the pre-tax deduction counterpart of the pay branch
                                ' above. Here too tmpQ is updated after the state share is taken.
                                tmpSubject += j.TotalAmount

                                If Qyt = 1 Then
                                    If sw = True Then
                                    Else
                                        If tmpQ < decMax Then
                                            If (tmpQ + j.TotalAmount) > decMax Then
                                                tmpQFUTA = decMax
                                                sw = True
                                            Else
                                                tmpQFUTA += j.TotalAmount
                                            End If
                                        End If
                                    End If
                                ElseIf Qyt = 2 Then
                                    If sw = True Then
                                    Else
                                        If tmpQ < decMax Then
                                            If (tmpQ + j.TotalAmount) > decMax Then
                                                ' Unlike the pay branch, sw is not set here. Once
                                                ' tmpQ has been capped at decMax, the tmpQ < decMax
                                                ' guard still keeps later rows out of the buckets.
                                                tmpQFUTAX = decMax - tmpQFUTA
                                            Else
                                                tmpQFUTAX += j.TotalAmount
                                            End If
                                        End If
                                    End If
                                ElseIf Qyt = 3 Then
                                    If sw = True Then
                                    Else
                                        If tmpQ < decMax Then
                                            If (tmpQ + j.TotalAmount) > decMax Then
                                                tmpQSUI = decMax - (tmpQFUTA + tmpQFUTAX)
                                            Else
                                                tmpQSUI += j.TotalAmount
                                            End If
                                        End If
                                    End If
                                ElseIf Qyt = 4 Then
                                    If sw = True Then
                                    Else
                                        If tmpQ < decMax Then
                                            If (tmpQ + j.TotalAmount) > decMax Then
                                                tmpQSUIX = decMax - (tmpQFUTA + tmpQFUTAX + tmpQSUI)
                                            Else
                                                tmpQSUIX += j.TotalAmount
                                            End If
                                        End If
                                    End If
                                End If

                                If j.EmployeeFUTA Then
                                    If tmpQ < decMax Then
                                        Dim d As Integer = listState.IndexOf(j.SUICode.ToString.ToUpper())
                                        myTextBoxArray6(d).Text = "*"

                                        If myTextBoxArray3(d).Text.Length = 0 Then
                                            p = 0
                                        Else
                                            p = Decimal.Parse(myTextBoxArray3(d).Text)
                                        End If

                                        If (tmpQ + j.TotalAmount) > decMax Then
                                            p += decMax - tmpQ
                                            myTextBoxArray3(d).Text = FormatNumber(p, 2)
                                        Else
                                            p += j.TotalAmount
                                            myTextBoxArray3(d).Text = FormatNumber(p, 2)
                                        End If
                                    End If
                                End If

                                ' As in the pay branch, the cap is applied to tmpQ only after this
                                ' row's bucket and state share have been recorded.
                                If (tmpQ + j.TotalAmount) > decMax Then
                                    tmpQ = decMax
                                Else
                                    tmpQ += j.TotalAmount
                                End If
                            Else
                                s += j.TotalAmount
                                tmpQX += j.TotalAmount
                            End If

                            SSA += j.TotalAmount
                        End If
                    End If
                Next

                ' Wages above the cap are added to the excess total. Example: decMax 7000 and
                ' tmpSubject 10000 give 3000; with tmpExempt 500 they give 3500.
                If tmpSubject > decMax Then
                    If tmpExempt = 0 Then
                        tmpWagesExtra += tmpSubject - decMax
                    Else
                        tmpWagesExtra += (tmpSubject - decMax) + tmpExempt
                    End If
                End If

                ' The employee's quarter buckets are added into the four slots of
                ' myDoubleMonthArray, which are not cleared in this method.
                myDoubleMonthArray(0) += tmpQFUTA
                myDoubleMonthArray(1) += tmpQFUTAX
                myDoubleMonthArray(2) += tmpQSUI
                myDoubleMonthArray(3) += tmpQSUIX

            Next

            ' TextBox28 shows SSA, TextBox57 the exempt total s, and TextBox58 the summed excess
            ' over the cap.
            TextBox28.Text = FormatNumber(SSA, 2)

            TextBox57.Text = FormatNumber(s, 2)
            TextBox58.Text = FormatNumber(tmpWagesExtra, 2)
        Catch ex As Exception
            ' Any failure, including a query error or a failed late-bound call, ends up here. Text
            ' boxes and array slots already updated keep their partial values.
            MsgBox("Error: " & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

End Class
