' Totals, over an inclusive date range, the wages subject to Social Security, Medicare and
' additional Medicare tax for employees of EmpType 2 paid on checks of CheckType 2. Two queries
' load the range's earnings rows (joined to PR_PayType) and deduction rows (joined to
' PR_PreTaxDeduction). A loop over the distinct paid employees merges each one's rows and sorts
' each amount into the three per-employee buckets. The Social Security bucket is capped before it
' is added to the caller's total, and for additional Medicare only the part above a threshold is
' added.
Imports C1.C1Excel
Imports C1.C1Pdf
Imports C1.C1Zip
Imports C1.Win.C1FlexGrid
Imports C1.C1Excel.Extended
Imports System.Runtime.InteropServices
Imports System.Reflection.Assembly
Imports C1.Win.C1Command

Partial Class PR_943_22
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' The three ByRef totals are only ever increased with +=, never reset, so the caller must pass
    ''' zeroes to get the range's totals alone.
    ''' </summary>
    Private Sub Get943SubjestWagesInfo(datFirstDay As Date, datLastDay As Date, ByRef dblTotalWagesToSSTax As Decimal, ByRef dblTotalWagesToMedTax As Decimal, ByRef dblTotalWagesToAddHiMedTax As Decimal)
        ' Held as Object, so members such as PayType and EFICA on its items are late-bound. A
        ' misspelled member fails only at run time and is then shown by the Catch.
        Dim qPayInfo As Object
        Dim qAll As Object
        Dim I As Object
        Dim J As Integer
        ' Keeps the status from the last row read for the current employee, and that value drives
        ' the threshold lookup after the inner loop; an employee with no rows keeps the previous
        ' employee's value, or 0 for the first.
        Dim intFederalMaritalStatus As Integer
        '*******************
        '  Splits the transactions in pay info to make it a child of pay info
        Dim mDB As MyDatabaseContext

        Dim hstWagesTotals As New Hashtable
        '*******************
        mDB = New MyDatabaseContext(Utility.g_strConnectionString)
        ' The context is only read here, so change tracking is switched off.
        mDB.ObjectTrackingEnabled = False
        ' The cap is taken for the year of datFirstDay, so a range running into the next year
        ' still uses the first year's cap.
        Dim dblSSWageLimit As Decimal = Module_TaxTables.GetEmployerSocialSecurityTaxLimit(datFirstDay.Year)

        ' Any exception is shown and ends the loop, and the totals keep whatever earlier employees
        ' already added.
        Try
            ' Each distinct employee ID is one pass of the outer loop, so the cap and threshold
            ' apply per employee rather than to the grand total.
            Dim PayInformationList = (From CheckRegister In mDB.Main_CheckRegister _
                                                Where CDate(CheckRegister.CheckDate) >= datFirstDay And CDate(CheckRegister.CheckDate) <= datLastDay _
                                                AndAlso CheckRegister.CheckType.Equals(2) And CheckRegister.PR_EmployeeInfo.EmpType.Equals(2) _
                                                Select CheckRegister.IdEmployee).Distinct.ToList

            '* 20170913
            Dim qryWagesSS = (From wage In mDB.PR_PayInformation Join PayTypeFICA In mDB.PR_PayType On wage.IdDescription Equals PayTypeFICA.IdDescription _
                            Where CDate(wage.Main_CheckRegister.CheckDate) >= datFirstDay And CDate(wage.Main_CheckRegister.CheckDate) <= datLastDay _
                            AndAlso wage.Main_CheckRegister.CheckType.Equals(2) And wage.PayType _
                            And wage.Main_CheckRegister.PR_EmployeeInfo.EmpType.Equals(2) _
                                Select New With {.empID = wage.Main_CheckRegister.IdEmployee, .CheckDate = wage.Main_CheckRegister.CheckDate, .Id = wage.Id, .FICA = PayTypeFICA.FICA, .EFICA = PayTypeFICA.EFICA, .MED = PayTypeFICA.MED, .EMED = PayTypeFICA.EMED, _
                                 .PayType = wage.PayType, .TaxMethod = wage.TaxMethod, .TotalAmount = wage.TotalAmount, _
                                .EmployeeFederalMaritalStatus = wage.Main_CheckRegister.PR_EmployeeInfo.FederalMaritalStatus, _
                                .EmployeeFICA = wage.Main_CheckRegister.PR_EmployeeInfo.FICA, .EmployeeMed = wage.Main_CheckRegister.PR_EmployeeInfo.MED}).ToList

            '*20170913
            '* query revised to help report works correctly after exporting historical data
            'This does not changes old report
            Dim qryWagesMC = (From wage In mDB.PR_PayInformation Join PayTypeMC In mDB.PR_PreTaxDeduction On wage.IdDescription Equals PayTypeMC.IdDescription
                            Where CDate(wage.Main_CheckRegister.CheckDate) >= datFirstDay And CDate(wage.Main_CheckRegister.CheckDate) <= datLastDay _
                            AndAlso wage.Main_CheckRegister.CheckType.Equals(2) _
                            And wage.PayType = False And wage.Main_CheckRegister.PR_EmployeeInfo.EmpType.Equals(2) _
                            Select New With {.empID = wage.Main_CheckRegister.IdEmployee, .CheckDate = wage.Main_CheckRegister.CheckDate, .Id = wage.Id, .FICA = PayTypeMC.FICA, _
                                .EFICA = PayTypeMC.EFICA, _
                                .MED = PayTypeMC.MED, .EMED = PayTypeMC.EMED, _
                             .PayType = wage.PayType, .TaxMethod = wage.TaxMethod, .TotalAmount = wage.TotalAmount, _
                                .EmployeeFederalMaritalStatus = wage.Main_CheckRegister.PR_EmployeeInfo.FederalMaritalStatus, _
                                .EmployeeFICA = wage.Main_CheckRegister.PR_EmployeeInfo.FICA, .EmployeeMed = wage.Main_CheckRegister.PR_EmployeeInfo.MED}).ToList

            For J = 0 To (PayInformationList.Count - 1)
                Dim decWagesToSSTax As Decimal = 0.0
                Dim decWagesToMedTax As Decimal = 0.0
                Dim decWagesToAddHiMedTax As Decimal = 0.0
                Dim decWagesToEICTax As Decimal = 0.0
                Dim lngIdEmployee As Long = PayInformationList.Item(J)
                ' With no deduction rows at all, the employee's earnings rows are used as they
                ' are.
                If qryWagesMC.Count = 0 Then
                    qPayInfo = qryWagesSS.Where(Function(q) q.empID = lngIdEmployee).ToList
                Else
                    ' The employee's earnings rows are combined with every deduction row in the
                    ' range and ordered by check date, and the second employee filter then drops
                    ' the other employees' deductions.
                    qPayInfo = qryWagesSS.Where(Function(q) q.empID = lngIdEmployee).Union(qryWagesMC).OrderBy(Function(q) q.CheckDate).Where(Function(q) q.empID = lngIdEmployee).ToList
                End If

                For I = 0 To (qPayInfo.Count - 1)
                    intFederalMaritalStatus = Int32.Parse(qPayInfo.Item(I).EmployeeFederalMaritalStatus)
                    ' An earnings row counts toward Social Security when EFICA is set and toward
                    ' Medicare when EMED is set; additional Medicare needs both the employee's MED
                    ' and the pay type's MED.
                    If qPayInfo.Item(I).PayType Then
                        If qPayInfo.Item(I).EFICA Then
                            decWagesToSSTax = decWagesToSSTax + qPayInfo.Item(I).TotalAmount
                        End If
                        If qPayInfo.Item(I).EMED Then
                            decWagesToMedTax = decWagesToMedTax + qPayInfo.Item(I).TotalAmount
                        End If
                        If qPayInfo.Item(I).EmployeeMed And qPayInfo.Item(I).MED Then
                            decWagesToAddHiMedTax = decWagesToAddHiMedTax + qPayInfo.Item(I).TotalAmount
                        End If
                    Else
                        ' A deduction with TaxMethod 2 works inversely: its amount is added when
                        ' FICA, EMED or MED is clear, while other deductions use the same set
                        ' flags as earnings.
                        If qPayInfo.Item(I).TaxMethod = 2 Then
                            If Not qPayInfo.Item(I).FICA Then
                                decWagesToSSTax = decWagesToSSTax + qPayInfo.Item(I).TotalAmount
                            End If
                            If Not qPayInfo.Item(I).EMED Then
                                decWagesToMedTax = decWagesToMedTax + qPayInfo.Item(I).TotalAmount
                            End If
                            If qPayInfo.Item(I).EmployeeMed And Not qPayInfo.Item(I).MED Then
                                decWagesToAddHiMedTax = decWagesToAddHiMedTax + qPayInfo.Item(I).TotalAmount
                            End If
                        Else
                            If qPayInfo.Item(I).EFICA Then
                                decWagesToSSTax = decWagesToSSTax + qPayInfo.Item(I).TotalAmount
                            End If
                            If qPayInfo.Item(I).EMED Then
                                decWagesToMedTax = decWagesToMedTax + qPayInfo.Item(I).TotalAmount
                            End If
                            If qPayInfo.Item(I).EmployeeMed And qPayInfo.Item(I).MED Then
                                decWagesToAddHiMedTax = decWagesToAddHiMedTax + qPayInfo.Item(I).TotalAmount
                            End If
                        End If
                    End If
                Next

                'handle SS wages over limit
                If decWagesToSSTax > 0 Then
                    ' Example: with a cap of 160,000, an employee with 170,000 of Social Security
                    ' wages adds 160,000, and one with 90,000 adds 90,000.
                    If decWagesToSSTax <= dblSSWageLimit Then
                        dblTotalWagesToSSTax += decWagesToSSTax
                    Else
                        dblTotalWagesToSSTax += dblSSWageLimit
                    End If

                End If

                'add up medicare taxable wages 
                dblTotalWagesToMedTax += decWagesToMedTax

                'add up any additional medicare taxable wages for FW
                Dim dblHiMedWagesLimitAmount As Decimal = Module_TaxTables.GetEmployeeHiMedicareWagesLimit(datFirstDay.Year, intFederalMaritalStatus)
                ' Medicare wages above are added with no cap, but additional Medicare counts only
                ' the excess over the employee's threshold.
                If decWagesToAddHiMedTax > 0 Then
                    If decWagesToAddHiMedTax <= dblHiMedWagesLimitAmount Then
                    Else
                        ' Example: with a threshold of 200,000, wages of 230,000 add 30,000, while
                        ' wages of 190,000 fall in the empty branch above and add nothing.
                        dblTotalWagesToAddHiMedTax += (decWagesToAddHiMedTax - dblHiMedWagesLimitAmount)
                    End If
                End If

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

End Class
