' Totals, for one date range, the wages subject to social security tax, to Medicare tax and to
' additional Medicare tax, over employees of type 2 who have checks of type 2 in that range. The
' method first loads three lists: the distinct employee ids, every pay line joined to its pay
' type, and every non-pay line joined to its pre-tax deduction. It then walks each employee's
' lines and builds that employee's sums. It caps or thresholds each sum against limits for the
' year and adds the results into the ByRef totals. Any exception is shown in a message box rather
' than raised.
Partial Friend Class PR_943_24
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' The three ByRef totals are only added to and never reset, so the caller's starting values
    ''' carry into the result.
    ''' </summary>
    Private Sub Get943SubjestWagesInfo(ByVal datFirstDay As DateTime, ByVal datLastDay As DateTime, ByRef dblTotalWagesToSSTax As Decimal, ByRef dblTotalWagesToMedTax As Decimal, ByRef dblTotalWagesToAddHiMedTax As Decimal)
        Dim intAge As Integer
        Dim decWageSSTax As Decimal
        Dim decWageMedTax As Decimal
        Dim decWageAddHiMedTax As Decimal
        Dim decTotalWage As Decimal
        Dim decWageLimit As Decimal
        Dim decAddHiMedWageLimit As Decimal
        Dim datFirstYearDay = datFirstDay
        Dim datLastYearDay = datLastDay
        Dim colEmployeeIdsHash As New Hashtable
        Dim MyOpenDataContext As New MyDatabaseContext(Utility.g_strConnectionString)
        ' The queries only read data, so the context does not track changes to the rows it
        ' returns.
        MyOpenDataContext.ObjectTrackingEnabled = False

        ' The limit is looked up once, from the year of the start date, so a range that crosses
        ' into another year still uses that first year's limit.
        decWageLimit = GetEmployerSocialSecurityTaxLimit(datFirstYearDay.Year)

        Try
            ' These ids drive the outer loop. The cast to a nullable type means each id is read
            ' back with .Value further down.
            Dim lstEmployeeIdsQ = (From PR_CR In MyOpenDataContext.Main_CheckRegister
                    Where PR_CR.CheckDate >= datFirstYearDay And
                    PR_CR.CheckDate <= datLastYearDay And
                    PR_CR.CheckType.Equals(2) And
                    PR_CR.PR_EmployeeInfo.EmpType.Equals(2)
                    Select CType(PR_CR.IdEmployee, System.Nullable(Of Long))).Distinct

            Dim lstEmployeeIds = lstEmployeeIdsQ.ToList

            ' Keeps only lines whose PayType is true. Their FICA, EFICA, MED and EMED flags come
            ' from the pay type that matches on IdDescription.
            Dim lstEmpliyeeAllWages = (From ePayInfo In MyOpenDataContext.PR_PayInformation
                       Join epayType In MyOpenDataContext.PR_PayType On ePayInfo.IdDescription Equals epayType.IdDescription
                       Where ePayInfo.Main_CheckRegister.CheckDate >= datFirstYearDay And
           ePayInfo.Main_CheckRegister.CheckDate <= datLastYearDay And
           ePayInfo.Main_CheckRegister.CheckType.Equals(2) And
                    ePayInfo.PayType And
                    ePayInfo.Main_CheckRegister.PR_EmployeeInfo.EmpType.Equals(2)
                       Select New With {.empID = ePayInfo.Main_CheckRegister.IdEmployee, .CheckDate = ePayInfo.Main_CheckRegister.CheckDate, .Id = ePayInfo.Id,
                       .FICA = epayType.FICA, .EFICA = epayType.EFICA, .MED = epayType.MED, .EMED = epayType.EMED,
                       .PayType = ePayInfo.PayType, .TaxMethod = ePayInfo.TaxMethod, .TotalAmount = ePayInfo.TotalAmount,
                       .EmployeeFederalMaritalStatus = ePayInfo.Main_CheckRegister.PR_EmployeeInfo.FederalMaritalStatus,
                        .EmployeeFICA = ePayInfo.Main_CheckRegister.PR_EmployeeInfo.FICA,
                       .EmployeeMed = ePayInfo.Main_CheckRegister.PR_EmployeeInfo.MED}).ToList

            ' Has the same property names, in the same order, as the wage list, so the two lists
            ' share one element type and can be combined with Union.
            Dim lstEmpliyeeAllPreTaxDeduction = (From ePayInfo In MyOpenDataContext.PR_PayInformation
                      Join epreTaxDeduction In MyOpenDataContext.PR_PreTaxDeduction On ePayInfo.IdDescription Equals epreTaxDeduction.IdDescription
                      Where ePayInfo.Main_CheckRegister.CheckDate >= datFirstYearDay And
                      ePayInfo.Main_CheckRegister.CheckDate <= datLastYearDay And
                      ePayInfo.Main_CheckRegister.CheckType.Equals(2) And
                      ePayInfo.PayType = False And
                      ePayInfo.Main_CheckRegister.PR_EmployeeInfo.EmpType.Equals(2)
                      Select New With {.empID = ePayInfo.Main_CheckRegister.IdEmployee, .CheckDate = ePayInfo.Main_CheckRegister.CheckDate, .Id = ePayInfo.Id,
                      .FICA = epreTaxDeduction.FICA, .EFICA = epreTaxDeduction.EFICA, .MED = epreTaxDeduction.MED, .EMED = epreTaxDeduction.EMED,
                       .PayType = ePayInfo.PayType, .TaxMethod = ePayInfo.TaxMethod, .TotalAmount = ePayInfo.TotalAmount,
                       .EmployeeFederalMaritalStatus = ePayInfo.Main_CheckRegister.PR_EmployeeInfo.FederalMaritalStatus,
                       .EmployeeFICA = ePayInfo.Main_CheckRegister.PR_EmployeeInfo.FICA,
                       .EmployeeMed = ePayInfo.Main_CheckRegister.PR_EmployeeInfo.MED}).ToList

            ' Each employee's sums start from zero, so nothing carries over between employees.
            For intCount = 0 To lstEmployeeIds.Count - 1
                decWageSSTax = 0
                decWageMedTax = 0
                decWageAddHiMedTax = 0
                decTotalWage = 0

                Dim intEmployeeID = lstEmployeeIds(intCount).Value
                ' Declared As Object, so member access on the lines below is late bound.
                Dim lstEmployeeAllPays As Object

                ' With no deduction lines, this uses only the employee's wage lines. Otherwise it
                ' unions them with all deduction lines, then filters to this employee and sorts by
                ' check date.
                If lstEmpliyeeAllPreTaxDeduction.Count = 0 Then
                    lstEmployeeAllPays = (From ePay In lstEmpliyeeAllWages Where ePay.empID = intEmployeeID).ToList
                Else
                    Dim lstEmployeePayRecord = (From ePay In lstEmpliyeeAllWages Where ePay.empID = intEmployeeID).Union(lstEmpliyeeAllPreTaxDeduction)
                    lstEmployeeAllPays = (From ePay In lstEmployeePayRecord
                              Order By ePay.CheckDate
                              Where ePay.empID = intEmployeeID).ToList
                End If

                For intPayCount = 0 To lstEmployeeAllPays.Count - 1
                    ' Overwritten on every line, so the last line's value feeds the limit lookup
                    ' after the loop. If the employee has no lines, the previous employee's value
                    ' stays. A value that is not numeric throws and is caught below.
                    intAge = Integer.Parse(lstEmployeeAllPays(intPayCount).EmployeeFederalMaritalStatus)

                    ' Pay lines count toward a tax when the pay type's flag for that tax is set.
                    If lstEmployeeAllPays(intPayCount).PayType Then
                        If lstEmployeeAllPays(intPayCount).FICA Then
                            decWageSSTax += lstEmployeeAllPays(intPayCount).TotalAmount
                        End If

                        If lstEmployeeAllPays(intPayCount).MED Then
                            decWageMedTax += lstEmployeeAllPays(intPayCount).TotalAmount
                        End If

                        If lstEmployeeAllPays(intPayCount).EmployeeMed And lstEmployeeAllPays(intPayCount).MED Then
                            decWageAddHiMedTax += lstEmployeeAllPays(intPayCount).TotalAmount
                        End If
                    Else
                        ' For deductions with TaxMethod 2 the test is reversed: an unset flag adds
                        ' the amount to the taxable wages.
                        If lstEmployeeAllPays(intPayCount).TaxMethod = 2 Then
                            If Not lstEmployeeAllPays(intPayCount).FICA Then
                                decWageSSTax += lstEmployeeAllPays(intPayCount).TotalAmount
                            End If

                            If Not lstEmployeeAllPays(intPayCount).MED Then
                                decWageMedTax += lstEmployeeAllPays(intPayCount).TotalAmount
                            End If

                            If lstEmployeeAllPays(intPayCount).EmployeeMed And Not lstEmployeeAllPays(intPayCount).MED Then
                                decWageAddHiMedTax += lstEmployeeAllPays(intPayCount).TotalAmount
                            End If
                        Else
                            ' Other deduction methods use the EFICA and EMED flags. The additional
                            ' Medicare sum still tests MED together with the employee's Med
                            ' setting.
                            If lstEmployeeAllPays(intPayCount).EFICA Then
                                decWageSSTax += lstEmployeeAllPays(intPayCount).TotalAmount
                            End If

                            If lstEmployeeAllPays(intPayCount).EMED Then
                                decWageMedTax += lstEmployeeAllPays(intPayCount).TotalAmount
                            End If

                            If lstEmployeeAllPays(intPayCount).EmployeeMed And lstEmployeeAllPays(intPayCount).MED Then
                                decWageAddHiMedTax += lstEmployeeAllPays(intPayCount).TotalAmount
                            End If
                        End If
                    End If
                Next

                ' Social security wages are capped per employee. For example, with a limit of
                ' 100,000 and wages of 120,000, only 100,000 is added.
                If decWageSSTax > 0 Then
                    If decWageSSTax <= decWageLimit Then
                        dblTotalWagesToSSTax += decWageSSTax
                    Else
                        dblTotalWagesToSSTax += decWageLimit
                    End If
                End If
                ' Medicare wages are added in full, with no cap.
                dblTotalWagesToMedTax += decWageMedTax

                decAddHiMedWageLimit = GetEmployeeHiMedicareWagesLimit(datFirstYearDay.Year, intAge)

                ' Only the part above the limit counts. For example, 250,000 against a limit of
                ' 200,000 adds 50,000. A sum at or below the limit adds nothing.
                If decWageAddHiMedTax > 0 Then
                    If decWageAddHiMedTax <= decAddHiMedWageLimit Then
                    Else
                        dblTotalWagesToAddHiMedTax += (decWageAddHiMedTax - decAddHiMedWageLimit)
                    End If
                End If
            Next
        Catch ex As Exception
            ' The totals keep whatever was added for earlier employees before the failure.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

End Class
