' Computes, for the checks dated in a given range, three totals that the caller accumulates: wages
' subject to Social Security tax, to Medicare tax, and to additional high-wage Medicare tax. The
' method first lists the distinct employees with qualifying checks, then loads both pay-type rows
' and pre-tax deduction rows for that range. For each employee it sums the matching amounts into
' three per-employee wages and applies the yearly limits to them. The limits come from
' GetEmployerSocialSecurityTaxLimit and GetEmployeeHiMedicareWagesLimit.
Partial Friend Class PR_943_21
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' The three ByRef totals are added to with += and never reset here, so the caller must start
    ''' them at zero. Only checks with CheckType 2 for employees with EmpType 2 count.
    ''' </summary>
    Private Sub Get943SubjestWagesInfo(ByVal datFirstDay As Date, ByVal datLastDay As Date,
                                       ByRef dblTotalWagesToSSTax As Decimal,
                                       ByRef dblTotalWagesToMedTax As Decimal,
                                       ByRef dblTotalWagesToAddHiMedTax As Decimal)
        '1FB For Government goes only these three deduction for all the employees
        'and this can’t be modified by anybody
        'Security Tax
        'Med Tax
        'Addition Hi Med Tax

        Dim i As Object
        ' This holds the status parsed from the latest row processed. It carries over between
        ' employees and is later used to pick the high-wage Medicare limit.
        Dim intMaritalStatus As Integer

        Dim dbl_EmployerSocialSecurityTaxLimit As Decimal
        Dim dbl_EmployeeHiMedLimit As Decimal
        Dim rowsTotalAmount As List(Of Long?)
        Dim myObjRowTotalAmount As Object

        Dim MyDB As New MyDatabaseContext(g_strConnectionString)
        ' The data is only read, so change tracking is switched off.
        MyDB.ObjectTrackingEnabled = False

        ' The Social Security limit depends only on the year of the start date, so it is fetched
        ' once for all employees.
        dbl_EmployerSocialSecurityTaxLimit = GetEmployerSocialSecurityTaxLimit(datFirstDay.Year)

        Try
            ' These are distinct employee ids, and they drive the outer loop.
            rowsTotalAmount = (From row In MyDB.Main_CheckRegister Where row.CheckDate >= datFirstDay And row.CheckDate <= datLastDay AndAlso row.CheckType.Equals(2) And row.PR_EmployeeInfo.EmpType.Equals(2) Select row.IdEmployee).Distinct.ToList

            ' Pay-type rows whose PayType flag is true, with the flags that decide which wages
            ' each amount counts toward.
            Dim rowsDeductionAmount = (From pi In MyDB.PR_PayInformation Join pt In MyDB.PR_PayType On pi.IdDescription Equals pt.IdDescription Where pi.Main_CheckRegister.CheckDate >= datFirstDay And pi.Main_CheckRegister.CheckDate <= datLastDay AndAlso pi.Main_CheckRegister.CheckType.Equals(2) And pi.PayType And pi.Main_CheckRegister.PR_EmployeeInfo.EmpType.Equals(2) Select empID = pi.Main_CheckRegister.IdEmployee, pi.Main_CheckRegister.CheckDate, pi.Id, pt.FICA, pt.EFICA, pt.MED, pt.EMED, pi.PayType, pi.TaxMethod, pi.TotalAmount, EmployeeFederalMaritalStatus = pi.Main_CheckRegister.PR_EmployeeInfo.FederalMaritalStatus, EmployeeFICA = pi.Main_CheckRegister.PR_EmployeeInfo.FICA, EmployeeMed = pi.Main_CheckRegister.PR_EmployeeInfo.MED).ToList

            ' Pre-tax deduction rows (PayType False) for all employees. They are filtered per
            ' employee later.
            Dim rowsDeductionAmount1 = (From pi In MyDB.PR_PayInformation Join pt In MyDB.PR_PreTaxDeduction On pi.IdDescription Equals pt.IdDescription Where pi.Main_CheckRegister.CheckDate >= datFirstDay And pi.Main_CheckRegister.CheckDate <= datLastDay AndAlso pi.Main_CheckRegister.CheckType.Equals(2) And pi.PayType = False And pi.Main_CheckRegister.PR_EmployeeInfo.EmpType.Equals(2) Select empID = pi.Main_CheckRegister.IdEmployee, pi.Main_CheckRegister.CheckDate, pi.Id, pt.FICA, pt.EFICA, pt.MED, pt.EMED, pi.PayType, pi.TaxMethod, pi.TotalAmount, EmployeeFederalMaritalStatus = pi.Main_CheckRegister.PR_EmployeeInfo.FederalMaritalStatus, EmployeeFICA = pi.Main_CheckRegister.PR_EmployeeInfo.FICA, EmployeeMed = pi.Main_CheckRegister.PR_EmployeeInfo.MED).ToList

            For j As Integer = 0 To rowsTotalAmount.Count - 1
                Dim decSSTaxWage As Decimal = 0D
                Dim decMedTaxWage As Decimal = 0D
                Dim decHiMedTaxWage As Decimal = 0D
                Dim decTotalAmount As Decimal = 0D
                Dim lngIdEmployee As Long = rowsTotalAmount(j)

                ' With no deduction rows, the union is skipped and only the employee's pay rows
                ' are used.
                If rowsDeductionAmount1.Count = 0 Then
                    myObjRowTotalAmount = rowsDeductionAmount.Where(Function(r) r.empID = lngIdEmployee).ToList
                Else
                    ' The union takes in every employee's deduction rows, so the result is
                    ' filtered to this employee a second time after ordering by check date.
                    myObjRowTotalAmount = rowsDeductionAmount.Where(Function(r) r.empID = lngIdEmployee).Union(rowsDeductionAmount1).OrderBy(Function(r) r.CheckDate).Where(Function(r) r.empID = lngIdEmployee).ToList
                End If

                For i = 0 To myObjRowTotalAmount.Count - 1
                    ' A status that is not numeric throws here, and the outer Catch then stops the
                    ' whole computation.
                    intMaritalStatus = Integer.Parse(myObjRowTotalAmount.Item(i).EmployeeFederalMaritalStatus)

                    ' Pay rows add their amount to each wage whose flag is set. High-wage Medicare
                    ' also needs the employee's own MED flag.
                    If myObjRowTotalAmount.Item(i).PayType Then
                        If myObjRowTotalAmount.Item(i).EFICA Then
                            decSSTaxWage += myObjRowTotalAmount.Item(i).TotalAmount
                        End If
                        If myObjRowTotalAmount.Item(i).EMED Then
                            decMedTaxWage += myObjRowTotalAmount.Item(i).TotalAmount
                        End If
                        If myObjRowTotalAmount.Item(i).MED And myObjRowTotalAmount.Item(i).EmployeeMed Then
                            decHiMedTaxWage += myObjRowTotalAmount.Item(i).TotalAmount
                        End If

                    ElseIf myObjRowTotalAmount.Item(i).TaxMethod = 2 Then
                        ' For deductions with TaxMethod 2 the flags are inverted. The amount
                        ' counts toward a wage when the deduction's flag is off, and toward
                        ' high-wage Medicare when the employee's MED flag is off.
                        If Not myObjRowTotalAmount.Item(i).EFICA Then
                            decSSTaxWage += myObjRowTotalAmount.Item(i).TotalAmount
                        End If
                        If Not myObjRowTotalAmount.Item(i).EMED Then
                            decMedTaxWage += myObjRowTotalAmount.Item(i).TotalAmount
                        End If
                        If myObjRowTotalAmount.Item(i).MED And Not myObjRowTotalAmount.Item(i).EmployeeMed Then
                            decHiMedTaxWage += myObjRowTotalAmount.Item(i).TotalAmount
                        End If

                    Else
                        ' Other deductions follow the same rule as pay rows.
                        If myObjRowTotalAmount.Item(i).EFICA Then
                            decSSTaxWage += myObjRowTotalAmount.Item(i).TotalAmount
                        End If
                        If myObjRowTotalAmount.Item(i).EMED Then
                            decMedTaxWage += myObjRowTotalAmount.Item(i).TotalAmount
                        End If
                        If myObjRowTotalAmount.Item(i).MED And myObjRowTotalAmount.Item(i).EmployeeMed Then
                            decHiMedTaxWage += myObjRowTotalAmount.Item(i).TotalAmount
                        End If

                    End If

                Next
                '.7FB
                If decSSTaxWage > 0 Then
                    ' Each employee's Social Security wage is capped at the limit. For example,
                    ' with a limit of 100,000, wages of 120,000 add 100,000.
                    If decSSTaxWage <= dbl_EmployerSocialSecurityTaxLimit Then
                        dblTotalWagesToSSTax += decSSTaxWage
                    Else
                        dblTotalWagesToSSTax += dbl_EmployerSocialSecurityTaxLimit
                    End If
                End If

                ' Medicare wages have no cap.
                dblTotalWagesToMedTax += decMedTaxWage

                ' The limit uses the marital status of the last row processed for this employee.
                dbl_EmployeeHiMedLimit = GetEmployeeHiMedicareWagesLimit(datFirstDay.Year, intMaritalStatus)

                If decHiMedTaxWage > 0 Then
                    If decHiMedTaxWage <= dbl_EmployeeHiMedLimit Then

                    Else
                        ' Only the part above the limit counts. For example, a limit of 200,000
                        ' and wages of 250,000 add 50,000. Wages at or below the limit add
                        ' nothing.
                        dblTotalWagesToAddHiMedTax += decHiMedTaxWage - dbl_EmployeeHiMedLimit
                    End If
                End If

            Next

        Catch ex As Exception
            ' Errors show a message, and any totals already accumulated stay in the ByRef
            ' arguments.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try

    End Sub
End Class
