' Computes yearly FUTA wage figures for a date range and writes them into the form's text boxes
' and quarter array. Pay rows from pay types and from pre-tax deductions are fetched for non-1099
' employees, combined, sorted by check date and grouped by employee. Each employee's rows are
' walked in order against one running total capped at g_dblMaxAmount940Limit. That total splits
' capped wages across calendar quarters and adds capped amounts to per-state boxes chosen through
' listState. Per-employee results are then added to form-wide totals, and three summary boxes are
' filled at the end.
Imports System.Data.SqlServerCe
Imports System.Linq
Imports WindowsApplication_PR.MyCompiledQuery
Imports System.Data
Imports C1.Win.C1FlexGrid
Imports System.Data.Linq.SqlClient
Imports System.Data.Linq
Imports C1.Win.C1Report
Partial Friend Class PR_940_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Both dates are inclusive bounds on the check date. Results go only into form controls and
    ''' myDoubleMonthArray; nothing is returned.
    ''' </summary>
    Private Sub Get940SubjestWagesInformation(ByVal datFirstDay As Date,
                                  ByVal datLastDay As Date)

        ' Per-employee wage counted toward the limit so far, shared by the FUTA and SUI paths. It
        ' is never raised above maxAmount, so once it reaches the limit every later quarter and
        ' state update for that employee is skipped.
        Dim TotalWage1 As Decimal

        Dim empTotalFUTA As Decimal = 0
        ' Summed over all employees: amounts that do not go through the capped path.
        Dim TotalatMoment As Decimal = 0
        ' Summed over all employees: each employee's uncapped FUTA total above maxAmount, plus
        ' TotalIns when nonzero.
        Dim TotalatEndYear As Decimal = 0
        ' Per-employee share of capped wage per calendar quarter; the four always sum to at most
        ' maxAmount.
        Dim empWage1 As Decimal = 0
        Dim empWage2 As Decimal = 0
        Dim empWage3 As Decimal = 0
        Dim empWage4 As Decimal = 0

        ' Summed over all employees: every row amount except those taken by the TaxMethod = 2
        ' branch.
        Dim TotalAmountSum As Decimal = 0

        ' Per-employee signed sum of TaxMethod = 2 rows, added to the excess at the end of the
        ' employee.
        Dim TotalIns As Decimal = 0
        Dim TotalNot As Decimal = 0


        Dim maxAmount As Decimal
        Dim MyDB = New MyDatabaseContext(g_strConnectionString)
        ' Rows are only read, so LINQ to SQL change tracking is turned off.
        MyDB.ObjectTrackingEnabled = False

        maxAmount = g_dblMaxAmount940Limit

        Try

        ' Pay-type rows (PayType true) from checks of type 2 within the range; the join supplies
        ' the FUTA and SUI flags of the pay type.
        Dim query = (From p In MyDB.PR_PayInformation
                     Join pt In MyDB.PR_PayType
                     On p.IdDescription Equals pt.IdDescription
                    Where
                      (p.Main_CheckRegister.CheckDate >= datFirstDay _
                  And p.Main_CheckRegister.CheckDate <= datLastDay _
                  AndAlso p.Main_CheckRegister.CheckType.Equals(2)) _
                    And p.PayType _
                    And p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                    Order By p.Main_CheckRegister.CheckDate
                    Select empID = p.Main_CheckRegister.IdEmployee,
                              CheckDate = p.Main_CheckRegister.CheckDate,
                              Id = p.Id,
                              SUICode = p.SUICode,
                              FUTA = pt.FUTA,
                              SUI = pt.SUI,
                              PayType = p.PayType,
                              TaxMethod = p.TaxMethod,
                              TotalAmount = p.TotalAmount,
                              EmployeeSUI = p.Main_CheckRegister.PR_EmployeeInfo.SUI,
                              EmployeeFUTA = p.Main_CheckRegister.PR_EmployeeInfo.FUTA)

        ' Same shape as query, but for non-pay-type rows joined to pre-tax deductions, so the two
        ' anonymous types match and can be unioned.
        Dim query2 = (From p In MyDB.PR_PayInformation
          Join pt In MyDB.PR_PreTaxDeduction
          On p.IdDescription Equals pt.IdDescription
         Where
           (p.Main_CheckRegister.CheckDate >= datFirstDay _
       And p.Main_CheckRegister.CheckDate <= datLastDay _
       AndAlso p.Main_CheckRegister.CheckType.Equals(2)) _
         And p.PayType = False _
         And p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
         Order By p.Main_CheckRegister.CheckDate
                      Select empID = p.Main_CheckRegister.IdEmployee,
                              CheckDate = p.Main_CheckRegister.CheckDate,
                              Id = p.Id,
                              SUICode = p.SUICode,
                              FUTA = pt.FUTA,
                              SUI = pt.SUI,
                              PayType = p.PayType,
                              TaxMethod = p.TaxMethod,
                              TotalAmount = p.TotalAmount,
                              EmployeeSUI = p.Main_CheckRegister.PR_EmployeeInfo.SUI,
                              EmployeeFUTA = p.Main_CheckRegister.PR_EmployeeInfo.FUTA)

        Dim queryGroup


        ' Count runs its own database query; when it is zero, query is used alone, already ordered
        ' by check date.
        If query2.Count = 0 Then

                queryGroup = query.GroupBy(Function(t) t.empID)
        Else

            ' Union, like SQL UNION, keeps one copy of rows equal in every selected field; the
            ' combined rows are re-sorted by date before grouping by employee.
            queryGroup = query.Union(query2).OrderBy(Function(t) t.CheckDate).GroupBy(Function(t) t.empID)


        End If

        ' queryGroup has no declared type, so group and obj members are bound at run time.
        For Each group In queryGroup

            ' All per-employee accumulators restart here; the form-wide totals do not.
            empTotalFUTA = 0
            TotalNot = 0
            TotalIns = 0
            empWage1 = 0
            empWage2 = 0
            empWage3 = 0
            empWage4 = 0
            TotalWage1 = 0


            ' Set when a row pushes the total past the limit, freezing the quarter amounts for the
            ' rest of this employee.
            Dim StartOver As Boolean = False

            For Each obj In group

                ' Calendar quarter 1 to 4 of the check date selects which empWage bucket receives
                ' the row.
                Dim Quarter As Int32 = DatePart(DateInterval.Quarter, obj.CheckDate)
                If obj.FUTA Then
                    If obj.EmployeeFUTA AndAlso obj.EmployeeSUI Then
                        ' Uncapped total, compared with maxAmount after the last row to find the
                        ' excess.
                        empTotalFUTA = empTotalFUTA + obj.TotalAmount

                        Select Case Quarter
                            Case 1
                                If (StartOver <> True) Then

                                        ' Rows are only bucketed while the capped total still has
                                        ' room.
                                        If TotalWage1 < maxAmount Then

                                            ' Example with a limit of 7000: Q1 rows of 5000 then
                                            ' 3000 give 5000 + 3000 > 7000, so empWage1 becomes
                                            ' 7000 and StartOver is set.
                                            If (TotalWage1 + obj.TotalAmount > maxAmount) Then

                                                empWage1 = maxAmount
                                                StartOver = True
                                            Else

                                                empWage1 = empWage1 + obj.TotalAmount
                                            End If

                                        End If

                                    End If

                                Case 2
                                    If (StartOver <> True) Then
                                        If TotalWage1 < maxAmount Then

                                            If (TotalWage1 + obj.TotalAmount > maxAmount) Then
                                            ' Example with a limit of 7000: after 5000 in Q1, a
                                            ' 3000 Q2 row crosses the limit, so empWage2 = 7000 -
                                            ' 5000 = 2000.
                                            empWage2 = maxAmount - empWage1
                                            StartOver = True

                                        Else
                                            empWage2 = empWage2 + obj.TotalAmount
                                        End If

                                        End If
                                    End If

                                Case 3
                                    If (StartOver <> True) Then
                                        If TotalWage1 < maxAmount Then

                                            If (TotalWage1 + obj.TotalAmount > maxAmount) Then
                                            empWage3 = maxAmount - (empWage1 + empWage2)
                                            StartOver = True
                                        Else

                                            empWage3 = empWage3 + obj.TotalAmount
                                        End If
                                        End If
                                    End If

                                Case 4
                                    If (StartOver <> True) Then
                                        If TotalWage1 < maxAmount Then

                                            If (TotalWage1 + obj.TotalAmount > maxAmount) Then
                                            empWage4 = maxAmount - (empWage1 + empWage2 + empWage3)
                                            StartOver = True
                                        Else
                                            empWage4 = empWage4 + obj.TotalAmount
                                        End If
                                        End If
                                    End If

                            End Select

                            ' Rows with a true TaxMethod also feed the state box found by their
                            ' SUI code, and that state is marked with an X.
                            If obj.TaxMethod Then
                                If TotalWage1 < maxAmount Then
                                    ' A code absent from listState gives -1, the array access
                                    ' throws, and the whole run ends in the catch below.
                                    Dim index As Integer = listState.IndexOf(obj.SUICode.ToString.ToUpper)
                                    myTextBoxArray6(index).Text = "X"

                                    Dim value As Decimal
                                    ' An empty box counts as 0; otherwise the box holds earlier
                                    ' FormatNumber output such as 1,234.50, which Decimal.Parse
                                    ' reads back under the current culture.
                                    If (myTextBoxArray3(index).Text.Length = 0) Then
                                        value = 0
                                    Else
                                        value = Decimal.Parse((myTextBoxArray3(index).Text))
                                    End If


                                    If (TotalWage1 + obj.TotalAmount > maxAmount) Then

                                        ' Only the room left under the limit is added, e.g. 7000 -
                                        ' 5000 = 2000 of a 3000 row.
                                        value = value + (maxAmount - TotalWage1)

                                        myTextBoxArray3(index).Text = FormatNumber(value, 2)

                                    Else

                                        value = value + obj.TotalAmount
                                        myTextBoxArray3(index).Text = FormatNumber(value, 2)
                                    End If


                                End If
                            End If

                            ' This runs after the quarter and state updates, because both test the
                            ' total as it stood before this row.
                            If (TotalWage1 + obj.TotalAmount > maxAmount) Then
                                TotalWage1 = maxAmount
                            Else
                                TotalWage1 = TotalWage1 + obj.TotalAmount
                            End If
                        Else
                            ' FUTA rows of employees not flagged for both FUTA and SUI skip the
                            ' limit entirely.
                            TotalatMoment = TotalatMoment + obj.TotalAmount
                        TotalNot = TotalNot + obj.TotalAmount
                        End If
                        ' Every FUTA-flagged row counts toward the grand total, whichever path it
                        ' took.
                        TotalAmountSum = TotalAmountSum + obj.TotalAmount
                    Else
                        ' Non-FUTA rows with TaxMethod 2 count only for employees flagged for FUTA
                        ' but not SUI, and never reach TotalAmountSum.
                        If obj.TaxMethod = 2 Then
                            If obj.EmployeeFUTA AndAlso Not obj.EmployeeSUI Then
                                TotalatMoment = TotalatMoment + Math.Abs(obj.TotalAmount)
                                TotalNot = TotalNot + Math.Abs(obj.TotalAmount)
                                ' TotalIns keeps the sign, while the two totals above use the
                                ' absolute amount.
                                TotalIns = TotalIns + obj.TotalAmount
                            End If
                        Else
                        ' For SUI-flagged rows of SUI employees, the same quarter, state and limit
                        ' steps run as in the FUTA path.
                        If obj.SUI AndAlso obj.EmployeeSUI Then
                            empTotalFUTA = empTotalFUTA + obj.TotalAmount


                        Select Case Quarter
                            Case 1
                                If (StartOver <> True) Then
                                    If TotalWage1 < maxAmount Then

                                        If (TotalWage1 + obj.TotalAmount > maxAmount) Then
                                            empWage1 = maxAmount
                                            StartOver = True
                                        Else
                                            empWage1 = empWage1 + obj.TotalAmount
                                        End If

                                    End If
                                End If
                            Case 2
                                If (StartOver <> True) Then
                                    If TotalWage1 < maxAmount Then

                                        ' Unlike case 1, cases 2 to 4 here leave StartOver unset;
                                        ' TotalWage1 reaching maxAmount below still stops further
                                        ' bucketing.
                                        If (TotalWage1 + obj.TotalAmount > maxAmount) Then
                                            empWage2 = maxAmount - empWage1
                                        Else
                                            empWage2 = empWage2 + obj.TotalAmount
                                        End If

                                    End If
                                End If

                            Case 3
                                If (StartOver <> True) Then
                                    If TotalWage1 < maxAmount Then

                                        If (TotalWage1 + obj.TotalAmount > maxAmount) Then
                                            empWage3 = maxAmount - (empWage1 + empWage2)
                                        Else

                                            empWage3 = empWage3 + obj.TotalAmount
                                        End If

                                    End If
                                End If
                            Case 4
                                If (StartOver <> True) Then
                                    If TotalWage1 < maxAmount Then

                                        If (TotalWage1 + obj.TotalAmount > maxAmount) Then
                                            empWage4 = maxAmount - (empWage1 + empWage2 + empWage3)
                                        Else

                                            empWage4 = empWage4 + obj.TotalAmount
                                        End If

                                    End If
                                End If
                        End Select


                        ' Same state-box update as in the FUTA path, including the -1 index throw.
                        If obj.TaxMethod Then
                            If TotalWage1 < maxAmount Then
                                Dim index As Integer = listState.IndexOf(obj.SUICode.ToString.ToUpper)
                                myTextBoxArray6(index).Text = "X"
                                Dim value As Decimal
                                If (myTextBoxArray3(index).Text.Length = 0) Then
                                    value = 0
                                Else
                                    value = Decimal.Parse((myTextBoxArray3(index).Text))
                                End If

                                If (TotalWage1 + obj.TotalAmount > maxAmount) Then


                                    value = value + (maxAmount - TotalWage1)
                                    myTextBoxArray3(index).Text = FormatNumber(value, 2)

                                Else
                                    value = value + obj.TotalAmount
                                    myTextBoxArray3(index).Text = FormatNumber(value, 2)
                                End If



                            End If
                        End If

                        ' Caps the running total, as in the FUTA path.
                        If (TotalWage1 + obj.TotalAmount > maxAmount) Then
                            TotalWage1 = maxAmount
                        Else
                            TotalWage1 = TotalWage1 + obj.TotalAmount
                        End If
                        Else
                            ' Non-FUTA rows that are not SUI-qualified bypass the limit.
                            TotalatMoment = TotalatMoment + obj.TotalAmount
                            TotalNot = TotalNot + obj.TotalAmount
                        End If


                    ' Reached only when TaxMethod is not 2.
                    TotalAmountSum = TotalAmountSum + obj.TotalAmount
                    End If
                End If
            Next

            ' Example with a limit of 7000: a FUTA total of 9000 adds 2000, plus TotalIns when it
            ' is nonzero.
            If empTotalFUTA > maxAmount Then
                If TotalIns = 0 Then

                        TotalatEndYear = TotalatEndYear + (empTotalFUTA - maxAmount)
                Else

                        TotalatEndYear = TotalatEndYear + (empTotalFUTA - maxAmount) + TotalIns

                End If

            End If

            ' Quarter amounts are added to whatever the array already holds; this method never
            ' clears it.
            myDoubleMonthArray(0) = myDoubleMonthArray(0) + empWage1
            myDoubleMonthArray(1) = myDoubleMonthArray(1) + empWage2
            myDoubleMonthArray(2) = myDoubleMonthArray(2) + empWage3
            myDoubleMonthArray(3) = myDoubleMonthArray(3) + empWage4

        Next

            ' Grand total, the amounts outside the limit, and the excess over the limit, each with
            ' two decimals.
            TextBox28.Text = FormatNumber(TotalAmountSum, 2)
            TextBox57.Text = FormatNumber(TotalatMoment, 2)
            TextBox58.Text = FormatNumber(TotalatEndYear, 2)

        Catch ex As Exception
            ' Any failure, including an unknown SUI code or unparsable box text, ends the run
            ' here, leaving the controls partly updated.
            MsgBox("Exception " + ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

End Class
