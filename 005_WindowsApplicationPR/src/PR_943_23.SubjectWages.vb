' Totals the wages subject to Social Security, Medicare and Additional Medicare tax over a date
' range, for employees of type 2 paid on checks of type 2, and adds the results to three ByRef
' totals supplied by the caller. LINQ to SQL loads three in-memory lists first: the distinct
' employee IDs, pay lines joined to their pay types, and pay lines joined to pre-tax deductions.
' Each employee's lines are then summed by their taxability flags. The Social Security sum is
' capped at the yearly limit, and only the Additional Medicare wages above the employee's
' threshold are kept. Module_TaxTables supplies both limits, keyed on the year of the first day.
Imports System.data.sqlserverce
Imports System.Data
Imports WindowsApplication_PR.Utility
Imports System.Data.Linq
Imports C1.Win.C1FlexGrid

Partial Class PR_943_23

    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' The three ByRef totals are added to, not overwritten, so the caller must zero them for a
    ''' fresh result. Both dates are inclusive. Every limit uses the year of datFirstDay, so a range
    ''' that spans two years uses the first year's limits.
    ''' </summary>
    Private Sub Get943SubjestWagesInfo(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByRef dblTotalWagesToSSTax As Decimal, ByRef dblTotalWagesToMedTax As Decimal, ByRef dblTotalWagesToAddHiMedTax As Decimal)

        ' Holds the status parsed from the last line processed. It is not reset between employees,
        ' so an employee with no lines reuses the previous employee's value, or 0 for the first.
        Dim intFederalMaritalStatus As Integer
        Dim lngCount As Integer
        ' These per-employee sums are reset for each employee so that the cap and the threshold
        ' apply to one employee's wages, not to the whole group.
        Dim decTotalWagesToSSTax, decTotalWagesToMed As Decimal, decTotalWagesToAddHiMed As Decimal
        Dim decTotalWagesToSSTaxSubtract As Decimal
        Dim decEmployerSocialSecurityTaxLimit, decHiMedicareTaxWagesLimit As Decimal

        ' Declared as Object so that either query shape below can be assigned to it. Every member
        ' access on it and on its items is late-bound and resolved at run time.
        Dim listCheckItems As Object

        Dim dataMyDatabaseContext As New MyDatabaseContext(g_strConnectionString)

        Dim hashEmployeesPrinted As New Hashtable

        ' Change tracking is turned off because the context is only read. LINQ to SQL requires
        ' this setting before the first query runs.
        dataMyDatabaseContext.ObjectTrackingEnabled = False

        ' Read once because the Social Security limit depends only on the year. The Additional
        ' Medicare threshold also depends on marital status, so it is looked up per employee
        ' below.
        decEmployerSocialSecurityTaxLimit = Module_TaxTables.GetEmployerSocialSecurityTaxLimit(datFirstDay.Year)

        Try

            ' These IDs drive the outer loop, and each employee appears once however many
            ' qualifying checks they have. With no match the loop never runs and the totals stay
            ' unchanged.
            Dim listIdEmployee = (From checkReg In dataMyDatabaseContext.Main_CheckRegister
                                  Where CDate(checkReg.CheckDate) >= datFirstDay And CDate(checkReg.CheckDate) <= datLastDay AndAlso
                                        checkReg.CheckType.Equals(2) And
                                        checkReg.PR_EmployeeInfo.EmpType.Equals(2)
                                  Select checkReg.IdEmployee).Distinct.ToList()

            ' Pay lines flagged PayType are joined on IdDescription to their pay type to get its
            ' FICA and Medicare flags. The If(condition, False) form turns a null result from the
            ' nullable comparisons into False, which excludes those rows. ToList runs the query
            ' once, and all later filtering happens in memory.
            Dim listPayInfo = (From payTypeJoin In dataMyDatabaseContext.PR_PayInformation.Join(dataMyDatabaseContext.PR_PayType,
                                                Function(p) p.IdDescription, Function(pt) pt.IdDescription,
                                                Function(p, pt) New With {p, pt})
                               Where If(CDate(payTypeJoin.p.Main_CheckRegister.CheckDate) >= datFirstDay And CDate(payTypeJoin.p.Main_CheckRegister.CheckDate) <= datLastDay AndAlso
                               payTypeJoin.p.Main_CheckRegister.CheckType.Equals(2) And
                               payTypeJoin.p.PayType And
                               payTypeJoin.p.Main_CheckRegister.PR_EmployeeInfo.EmpType.Equals(2), False)
                               Select New With {.empID = payTypeJoin.p.Main_CheckRegister.IdEmployee, payTypeJoin.p.Main_CheckRegister.CheckDate,
                                                payTypeJoin.p.Id, payTypeJoin.pt.FICA, payTypeJoin.pt.EFICA, payTypeJoin.pt.MED,
                                                payTypeJoin.pt.EMED, payTypeJoin.p.PayType, payTypeJoin.p.TaxMethod, payTypeJoin.p.TotalAmount,
                                                .EmployeeFederalMaritalStatus = payTypeJoin.p.Main_CheckRegister.PR_EmployeeInfo.FederalMaritalStatus,
                                                .EmployeeFICA = payTypeJoin.p.Main_CheckRegister.PR_EmployeeInfo.FICA, .EmployeeMed = payTypeJoin.p.Main_CheckRegister.PR_EmployeeInfo.MED}).ToList()

            ' Same filters and anonymous shape as the pay query, but for lines with PayType False
            ' joined to pre-tax deductions. The shared shape is what allows the two lists to be
            ' combined with Union below.
            Dim listPayInforPreTaxDeduction = (From payTypeJoin In dataMyDatabaseContext.PR_PayInformation.Join(dataMyDatabaseContext.PR_PreTaxDeduction,
                                                               Function(p) p.IdDescription, Function(pt) pt.IdDescription,
                                                               Function(p, pt) New With {p, pt})
                                               Where If(CDate(payTypeJoin.p.Main_CheckRegister.CheckDate) >= datFirstDay And CDate(payTypeJoin.p.Main_CheckRegister.CheckDate) <= datLastDay AndAlso
                                               payTypeJoin.p.Main_CheckRegister.CheckType.Equals(2) And
                                               payTypeJoin.p.PayType = False And
                                               payTypeJoin.p.Main_CheckRegister.PR_EmployeeInfo.EmpType.Equals(2), False)
                                               Select New With {.empID = payTypeJoin.p.Main_CheckRegister.IdEmployee, payTypeJoin.p.Main_CheckRegister.CheckDate,
                                                                payTypeJoin.p.Id, payTypeJoin.pt.FICA, payTypeJoin.pt.EFICA, payTypeJoin.pt.MED,
                                                                payTypeJoin.pt.EMED, payTypeJoin.p.PayType, payTypeJoin.p.TaxMethod, payTypeJoin.p.TotalAmount,
                                                                .EmployeeFederalMaritalStatus = payTypeJoin.p.Main_CheckRegister.PR_EmployeeInfo.FederalMaritalStatus,
                                                                .EmployeeFICA = payTypeJoin.p.Main_CheckRegister.PR_EmployeeInfo.FICA, .EmployeeMed = payTypeJoin.p.Main_CheckRegister.PR_EmployeeInfo.MED}).ToList()

            For lngCount = 0 To listIdEmployee.Count - 1
                decTotalWagesToSSTax = 0
                decTotalWagesToMed = 0
                decTotalWagesToAddHiMed = 0
                decTotalWagesToSSTaxSubtract = 0

                Dim lIdEmployee As Int64 = listIdEmployee(lngCount)

                ' With no deduction lines, the employee's pay lines are used as they come.
                ' Otherwise the employee's pay lines are unioned with all deduction lines, sorted
                ' by check date and filtered to this employee, so the marital status left after
                ' the inner loop comes from a latest-dated line.
                If listPayInforPreTaxDeduction.Count = 0 Then
                    listCheckItems = (From itemFromCheckG In listPayInfo
                                      Where itemFromCheckG.empID = lIdEmployee).ToList()

                Else

                    listCheckItems = (From itemFromCheckG In listPayInfo.Where(Function(itemPay) itemPay.empID = lIdEmployee).Union(listPayInforPreTaxDeduction)
                                      Order By itemFromCheckG.CheckDate
                                      Where itemFromCheckG.empID = lIdEmployee).ToList()

                End If

                ' lngIndex3 is Object, so indexing is late-bound too. Each line adds its
                ' TotalAmount to zero, one, two or three wage sums depending on its flags. The
                ' sums are independent, so one amount can count toward all three.
                For lngIndex3 As Object = 0 To listCheckItems.Count - 1

                    ' The value left after the loop is the one used for the threshold lookup
                    ' below. A null or non-numeric status throws, and the outer Catch shows the
                    ' error and ends all remaining employees.
                    intFederalMaritalStatus = Integer.Parse(listCheckItems.Item(lngIndex3).EmployeeFederalMaritalStatus)

                    ' Pay lines use EFICA for Social Security and EMED for Medicare. Additional
                    ' Medicare needs both the employee-level EmployeeMed flag and the pay type's
                    ' MED flag.
                    If listCheckItems.Item(lngIndex3).PayType Then

                        If listCheckItems.Item(lngIndex3).EFICA Then
                            decTotalWagesToSSTax += listCheckItems.Item(lngIndex3).TotalAmount
                        End If

                        If listCheckItems.Item(lngIndex3).EMED Then
                            decTotalWagesToMed += listCheckItems.Item(lngIndex3).TotalAmount
                        End If

                        If listCheckItems.Item(lngIndex3).EmployeeMed And listCheckItems.Item(lngIndex3).MED Then
                            decTotalWagesToAddHiMed += listCheckItems.Item(lngIndex3).TotalAmount
                        End If

                    Else
                        'now again get wages subject to social security and medicare from pre tax deductions
                        If listCheckItems.Item(lngIndex3).TaxMethod = 2 Then

                            ' With TaxMethod 2 the flags are read inversely. An unset FICA adds the
                            ' amount to Social Security wages, and an unset EMED to Medicare wages.
                            If Not listCheckItems.Item(lngIndex3).FICA Then
                                decTotalWagesToSSTax += listCheckItems.Item(lngIndex3).TotalAmount
                            End If

                            If Not listCheckItems.Item(lngIndex3).EMED Then
                                decTotalWagesToMed += listCheckItems.Item(lngIndex3).TotalAmount
                            End If

                            If listCheckItems.Item(lngIndex3).EmployeeMed And Not listCheckItems.Item(lngIndex3).MED Then
                                decTotalWagesToAddHiMed += listCheckItems.Item(lngIndex3).TotalAmount
                            End If

                        Else

                            ' Deduction lines with any other TaxMethod follow the same flag rules
                            ' as pay lines, including the EmployeeMed and MED pair.
                            If listCheckItems.Item(lngIndex3).EFICA Then
                                decTotalWagesToSSTax += listCheckItems.Item(lngIndex3).TotalAmount
                            End If

                            If listCheckItems.Item(lngIndex3).EMED Then
                                decTotalWagesToMed += listCheckItems.Item(lngIndex3).TotalAmount
                            End If

                            If listCheckItems.Item(lngIndex3).EmployeeMed And listCheckItems.Item(lngIndex3).MED Then
                                decTotalWagesToAddHiMed += listCheckItems.Item(lngIndex3).TotalAmount
                            End If

                        End If

                    End If

                Next


                ' The cap applies per employee. With a limit of 100,000, an employee with 150,000
                ' adds 100,000 and one with 40,000 adds 40,000. Zero or negative sums add nothing.
                If decTotalWagesToSSTax > 0 Then
                    If decTotalWagesToSSTax <= decEmployerSocialSecurityTaxLimit Then
                        dblTotalWagesToSSTax += decTotalWagesToSSTax
                    Else
                        dblTotalWagesToSSTax += decEmployerSocialSecurityTaxLimit

                    End If
                End If


                ' Medicare wages have no cap, so the full sum is added, even when it is zero or
                ' negative.
                dblTotalWagesToMedTax += decTotalWagesToMed

                ' Uses the year of datFirstDay and the marital status kept from this employee's
                ' last processed line.
                decHiMedicareTaxWagesLimit = Module_TaxTables.GetEmployeeHiMedicareWagesLimit(datFirstDay.Year, intFederalMaritalStatus)

                'Employers are not liable for Additional Medicare Tax unless 
                'they pay an employee wages in excess of $200,000 in a calendar year.
                'Employers are required to begin withholding Additional Medicare Tax from
                'wages paid to an employee in the calendar year in which the employer pays
                'the employee wages in excess of $200,000.Employers are required to withhold
                'Additional Medicare Tax without regard to their employees marital status or number of withholding allowances claimed
                If decTotalWagesToAddHiMed > 0 Then
                    ' Only the part above the threshold counts. With a threshold of 200,000, wages
                    ' of 250,000 add 50,000, and wages at or below it add nothing through the
                    ' empty branch.
                    If decTotalWagesToAddHiMed <= decHiMedicareTaxWagesLimit Then
                    Else
                        dblTotalWagesToAddHiMedTax += decTotalWagesToAddHiMed - decHiMedicareTaxWagesLimit
                    End If
                End If


            Next

        Catch ex As Exception
            ' Any failure stops all remaining employees. The caller gets no signal besides the
            ' message box, and the ByRef totals keep whatever was added before the failure.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub

End Class
