' Totals the wages subject to social security, Medicare and additional Medicare tax across
' employees of type 2 whose type-2 checks fall in a date range. Pay lines and pre-tax deduction
' lines are loaded once, then grouped per employee in memory. Each line adds its amount to
' per-employee buckets according to the line's tax flags. The buckets then go into the caller's
' ByRef totals: social security is capped, Medicare is added in full, and only the part of
' additional Medicare above a limit counts.
Imports C1.C1Pdf

Partial Friend Class PR_943_25
    Inherits C1.Win.C1Ribbon.C1RibbonForm
    ''' <summary>
    ''' Results are added onto whatever the caller passes in, not reset, so the caller must start
    ''' them at zero.
    ''' </summary>
    Private Sub Get943SubjestWagesInfo(ByVal datFirstDay As DateTime, ByVal datLastDay As DateTime, ByRef dblTotalWagesToSSTax As Decimal, ByRef dblTotalWagesToMedTax As Decimal, ByRef dblTotalWagesToAddHiMedTax As Decimal)
        Dim decTemp As Decimal, intAge As Integer, decEmployeeWageToSSTax As Decimal, decEmployeeWageToMedTax As Decimal, decEmployeeWageToAddHiMedTax As Decimal
        Dim decSSEmployeeLimit As Decimal, decMedEmployeeLimit As Decimal, ex As Exception
        Dim intIndex As Integer, IndexobjectY As Object, sglkey As Object
        Dim htEmployees As New Hashtable
        Dim searchReturn As Object

        Dim IdCheck As Long?
        Dim _dbMyDatabaseDataContext As New MyDatabaseContext(Utility.g_strConnectionString)
        ' The queries only read, so LINQ to SQL change tracking is turned off.
        _dbMyDatabaseDataContext.ObjectTrackingEnabled = False

        ' The start date's year sets the social security cap for the whole range.
        decSSEmployeeLimit = GetEmployerSocialSecurityTaxLimit(datFirstDay.Year)

        Try
            ' Distinct employee IDs with qualifying checks drive the outer loop; each ID is read
            ' through a nullable Long and unwrapped with Value.
            Dim BenefichialOwnershipMedicareTax = (From mr In _dbMyDatabaseDataContext.Main_CheckRegister Where mr.CheckDate >= datFirstDay And mr.CheckDate <= datLastDay AndAlso mr.CheckType.Equals(2) And mr.PR_EmployeeInfo.EmpType.Equals(2) Select mr.IdEmployee).Distinct.ToList

            ' Pay lines (PayType true) are joined to the pay type's tax flags and loaded into
            ' memory in one query.
            Dim lstPayTypes = (From p In _dbMyDatabaseDataContext.PR_PayInformation Join pt In _dbMyDatabaseDataContext.PR_PayType On p.IdDescription Equals pt.IdDescription _
             Where p.Main_CheckRegister.CheckDate >= datFirstDay And p.Main_CheckRegister.CheckDate <= datLastDay AndAlso p.Main_CheckRegister.CheckType.Equals(2) And p.PayType And p.Main_CheckRegister.PR_EmployeeInfo.EmpType.Equals(2) _
             Select New With {.empID = p.Main_CheckRegister.IdEmployee, .CheckDate = p.Main_CheckRegister.CheckDate, .Id = p.Id, .FICA = pt.FICA, .EFICA = pt.EFICA, .MED = pt.MED, .EMED = pt.EMED, .PayType = p.PayType, .TaxMethod = p.TaxMethod, .TotalAmount = p.TotalAmount, .EmployeeFederalMaritalStatus = p.Main_CheckRegister.PR_EmployeeInfo.FederalMaritalStatus, .EmployeeFICA = p.Main_CheckRegister.PR_EmployeeInfo.FICA, .EmployeeMed = p.Main_CheckRegister.PR_EmployeeInfo.MED}).ToList()

            ' Pre-tax deduction lines (PayType false) are joined to the deduction's tax flags,
            ' using the same shape so both lists can be unioned.
            Dim lstPreTaxDeductions = (From p In _dbMyDatabaseDataContext.PR_PayInformation Join pt In _dbMyDatabaseDataContext.PR_PreTaxDeduction On p.IdDescription Equals pt.IdDescription _
              Where p.Main_CheckRegister.CheckDate >= datFirstDay And p.Main_CheckRegister.CheckDate <= datLastDay AndAlso p.Main_CheckRegister.CheckType.Equals(2) And p.PayType = False And p.Main_CheckRegister.PR_EmployeeInfo.EmpType.Equals(2) _
              Select New With {.empID = p.Main_CheckRegister.IdEmployee, .CheckDate = p.Main_CheckRegister.CheckDate, .Id = p.Id, .FICA = pt.FICA, .EFICA = pt.EFICA, .MED = pt.MED, .EMED = pt.EMED, .PayType = p.PayType, .TaxMethod = p.TaxMethod, .TotalAmount = p.TotalAmount, .EmployeeFederalMaritalStatus = p.Main_CheckRegister.PR_EmployeeInfo.FederalMaritalStatus, .EmployeeFICA = p.Main_CheckRegister.PR_EmployeeInfo.FICA, .EmployeeMed = p.Main_CheckRegister.PR_EmployeeInfo.MED}).ToList()

            For intIndex = 0 To BenefichialOwnershipMedicareTax.Count - 1
                Dim lngEmployeeID As Long
                decEmployeeWageToSSTax = 0 : decEmployeeWageToMedTax = 0 : decEmployeeWageToAddHiMedTax = 0 : decTemp = 0

                IdCheck = BenefichialOwnershipMedicareTax(intIndex)
                lngEmployeeID = IdCheck.Value

                If lstPreTaxDeductions.Count = 0 Then

                    searchReturn = (From c In lstPayTypes Where c.empID = lngEmployeeID).ToList()
                Else

                    ' The union holds every employee's deductions, so the empID filter after it
                    ' keeps only this employee's lines, ordered by check date.
                    searchReturn = (From c In (From r In lstPayTypes Where r.empID = lngEmployeeID).Union(lstPreTaxDeductions) Order By c.CheckDate Where c.empID = lngEmployeeID).ToList()
                End If

                ' searchReturn is an Object, so member access on each row is late-bound.
                For IndexobjectY = 0 To searchReturn.Count - 1 Step 1
                    ' This is overwritten on each row, so the limit lookup below uses the value
                    ' from the employee's last row.
                    intAge = Integer.Parse(searchReturn.Item(IndexobjectY).EmployeeFederalMaritalStatus)
                    If (searchReturn.Item(IndexobjectY).PayType) Then

                        If (searchReturn.Item(IndexobjectY).EFICA) Then
                            decEmployeeWageToSSTax += searchReturn.Item(IndexobjectY).TotalAmount
                        End If
                        If (searchReturn.Item(IndexobjectY).EMED) Then
                            decEmployeeWageToMedTax += searchReturn.Item(IndexobjectY).TotalAmount
                        End If
                        If (searchReturn.Item(IndexobjectY).EmployeeMed And searchReturn.Item(IndexobjectY).MED) Then
                            decEmployeeWageToAddHiMedTax += searchReturn.Item(IndexobjectY).TotalAmount
                        End If
                    Else
                        ' For a deduction with TaxMethod 2, an unset flag adds the amount;
                        ' otherwise deductions follow the same set-flag rule as pay lines.
                        If (searchReturn.Item(IndexobjectY).TaxMethod = 2) Then
                            If (Not searchReturn.Item(IndexobjectY).FICA) Then
                                decEmployeeWageToSSTax += searchReturn.Item(IndexobjectY).TotalAmount
                            End If
                            If (Not searchReturn.Item(IndexobjectY).EMED) Then
                                decEmployeeWageToMedTax += searchReturn.Item(IndexobjectY).TotalAmount
                            End If
                            If (searchReturn.Item(IndexobjectY).EmployeeMed And Not searchReturn.Item(IndexobjectY).MED) Then
                                decEmployeeWageToAddHiMedTax += searchReturn.Item(IndexobjectY).TotalAmount
                            End If
                        Else
                            If (searchReturn.Item(IndexobjectY).EFICA) Then
                                decEmployeeWageToSSTax += searchReturn.Item(IndexobjectY).TotalAmount
                            End If
                            If (searchReturn.Item(IndexobjectY).EMED) Then
                                decEmployeeWageToMedTax += searchReturn.Item(IndexobjectY).TotalAmount
                            End If
                            If (searchReturn.Item(IndexobjectY).EmployeeMed And searchReturn.Item(IndexobjectY).MED) Then
                                decEmployeeWageToAddHiMedTax += searchReturn.Item(IndexobjectY).TotalAmount
                            End If
                        End If
                    End If
                Next IndexobjectY

                ' The employee's social security wages are capped, e.g. 1,200 against a cap of
                ' 1,000 adds 1,000.
                If (decEmployeeWageToSSTax > Decimal.Zero) Then
                    If (decEmployeeWageToSSTax <= decSSEmployeeLimit) Then
                        dblTotalWagesToSSTax += decEmployeeWageToSSTax
                    Else
                        dblTotalWagesToSSTax += decSSEmployeeLimit
                    End If
                End If

                dblTotalWagesToMedTax += decEmployeeWageToMedTax
                decMedEmployeeLimit = GetEmployeeHiMedicareWagesLimit(datFirstDay.Year, intAge)
                ' Only the excess over the limit counts, e.g. 250 against a limit of 200 adds 50;
                ' amounts at or below the limit add nothing.
                If (decEmployeeWageToAddHiMedTax > Decimal.Zero) Then
                    If (decEmployeeWageToAddHiMedTax <= decMedEmployeeLimit) Then

                    Else
                        dblTotalWagesToAddHiMedTax += (decEmployeeWageToAddHiMedTax - decMedEmployeeLimit)
                    End If
                End If
            Next
        Catch ex
            ' On any error the message is shown, and totals already added stay in the ByRef
            ' arguments.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub
End Class
