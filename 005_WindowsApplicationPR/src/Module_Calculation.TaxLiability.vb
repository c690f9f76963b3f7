' Splits each employee's paycheck earnings into employee and employer Social Security and Medicare
' taxable wages, caps them against yearly limits, and adds the results into caller-supplied arrays
' keyed by pay month and day. The routine first loads paycheck, job-earning, earnings-code and
' employee tables into memory. It then streams rows from a data reader and joins each one to those
' tables with DataTable.Select. Paychecks are walked in paid-date order, so running totals can
' clip each check at the Social Security limit and split off wages above the additional Medicare
' threshold. Paychecks outside the requested quarter still feed those totals but are not written
' to the arrays, and errors are shown in a message box rather than raised.
Option Explicit On

Imports C1.Win.C1BarCode
Imports C1.C1Pdf
Imports System
Imports System.Drawing.Color
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Linq
Imports System.IO.Ports
Imports System.Data.SqlServerCe
Imports WELSANOR.Utilities
Imports WindowsApplication_PR.Module_TaxTables

Partial Module Module_Calculation

    ''' <summary>
    ''' Each ByRef array is only added to and never cleared, so the caller must zero it first or
    ''' earlier totals carry over. The first index is the calendar month (1 to 12) when
    ''' blnForAllYear is True, otherwise the month within the current quarter (1 to 3). The second
    ''' index is the day of the month, so the arrays need upper bounds of at least 12 (or 3) and 31.
    ''' intEmpType is spliced into the employee and earnings queries to limit them to one employee
    ''' type.
    ''' </summary>
    Friend Sub NewGetTaxLiabilityForEmployee(ByVal datFirstDay As Date,
                                    ByVal datLastDay As Date,
                                    ByRef arrSSWages As Decimal(,),
                                    ByRef arrMedWages As Decimal(,),
                                    ByRef arrEmployerSSWages As Decimal(,),
                                    ByRef arrEmployerMedWages As Decimal(,),
                                    ByRef arrAddHiMedWages As Decimal(,),
                                    ByVal intEmpType As Integer,
                                    Optional ByVal blnForAllYear As Boolean = False)

        ' January 1 of the year that datFirstDay falls in. Its year selects the Social Security
        ' limit, and its short date text bounds the LastDay filter of the paycheck and office
        ' queries.
        Dim datYearFirstDay As Date = New Date(datFirstDay.Year, 1, 1)

        ' This one limit caps both the employee Social Security wages (dclSSWage) and the employer
        ' ones (dclEmployerSSWage), each measured against its own running total.
        Dim decSSLimitCombinedEmployerTF As Decimal = Module_TaxTables.GetEmployerSocialSecurityTaxLimit(datYearFirstDay.Year)

        ' Per-paycheck amounts. All are reset to zero at the start of each paycheck and, after
        ' capping, are added into the output arrays and the running totals.
        Dim dclSSWage As Decimal
        Dim dclEmployeeMedicareWage As Decimal
        Dim dclEmployerSSWage As Decimal
        Dim dclEmployerMedicareWage As Decimal
        Dim dclAdditionalHiMediWage As Decimal
        Dim dclEmployeeMedicareAcc As Decimal
        Dim dclHiMedicareLimit As Decimal
        ' Running employer Social Security total for the current reader row. It is compared with
        ' decSSLimitCombinedEmployerTF to clip later paychecks.
        Dim decTotalEmployerSS As Decimal

        ' Running employee totals for the current reader row. dclTotalWageSS drives the Social
        ' Security cap and dclTotalWageMedi the additional Medicare threshold; the first holds
        ' capped amounts, the second uncapped ones.
        Dim dclTotalWageSS As Decimal
        Dim dclTotalWageMedi As Decimal

        Dim intDept As Integer = 0

        Dim datPaidDate As Date

        Dim strSQL As String

        Dim rowsEmployees() As DataRow
        Dim rowsJobMaster() As DataRow
        Dim rowEarnJobsOtherTax() As DataRow
        Dim datDetailDB As DataTable
        Dim dtbEmps As DataTable
        Dim dtbEarns As DataTable
        Dim dtbEarnJobs As DataTable
        Dim dtbEarnJobsFICATax As DataTable

        Dim intMonth As Integer
        Dim intQuarter As Integer, intDay As Integer


        Try
            strSQL = String.Empty

            Dim blnIsAssginMentUS As Boolean = False
            Dim strEmployeeKey As String = String.Empty

            ' Paycheck rows, later filtered by job number and sorted by DatePaid. The dates are
            ' placed into the SQL as text, so their string form must be one the database can
            ' parse.
            strSQL = strSelect_HB210Data & " AND LastDay <= '" & datYearFirstDay.ToShortDateString() & "' And DatePaid <= '" & datLastDay & "' " & strSelect_HB210Data2
            datDetailDB = QueryDatabaseForTable(strTable_Paycheck_EmployerEIN, strSQL)

            ' Job earning rows carrying the wage amounts and the HIMed flag for each earnings
            ' code, later filtered by each paycheck's job number.
            strSQL = strSelect_GetOfficeNumber & " AND T1.LastDay <= '" & datYearFirstDay.ToShortDateString() & "' And DatePaid <= '" & datLastDay & "' " & strSelect_GetOfficeNumber2
            dtbEarnJobs = QueryDatabaseForTable(strLocation_Employee_Office, strSQL)

            ' Earnings code tax flags, consulted for job earning rows whose HIMed flag is set.
            strSQL = strSelect_EarnTaxData
            dtbEarns = QueryDatabaseForTable(strTable_EarningsCode, strSQL)

            ' Job-level earnings code tax flags, consulted when HIMed is not set. Their
            ' EarningsType column decides whether the flags are read as they stand or negated.
            strSQL = strSelect_EarnJobsTaxData
            dtbEarnJobsFICATax = QueryDatabaseForTable(strTable_EarningsCodeJobsTax, strSQL)

            ' Employees of the requested type. Each matched row supplies the department, the
            ' assignment flag and the employee's FICA flags.
            strSQL = strSelect_EmployeeTaxData & intEmpType & strSelect_EmployeeTaxData_232
            dtbEmps = QueryDatabaseForTable(strTable_Employee_Upper, strSQL)

            ' This is the only query bounded by both datFirstDay and datLastDay, and the only one
            ' streamed through a reader. Each row it returns starts one pass over an employee's
            ' paychecks.
            strSQL = strSelect_EarnJobTaxData & datFirstDay.ToShortDateString() & strSelect_EmployeeTaxData_206 & datLastDay &
                     strSelect_EarnJobTaxData_222 & intEmpType & strSelect_EarnJobTaxData_224
            Using sc As New SqlCeConnection(Utility.g_strConnectionString)
                Using cmdReader As New SqlCeCommand(strSQL, sc)
                    sc.Open()
                    ' This inner Try covers the whole read. Any error inside it, including a
                    ' lookup that finds no row, ends the loop for all remaining rows after the
                    ' message is shown.
                    Try
                        Using objReader As SqlCeDataReader = cmdReader.ExecuteReader
                            While objReader.Read
                                'for every employee
                                strEmployeeKey = "" & objReader(constEmployeeId).ToString
                                ' The column value itself is passed to Select as the filter
                                ' expression, so it must already be a valid DataTable filter. Only
                                ' the first matching row is used afterwards.
                                rowsEmployees = dtbEmps.Select(strEmployeeKey)

                                ' A reader row with no matching employee is skipped and writes
                                ' nothing to the arrays.
                                If rowsEmployees.Length <> 0 Then
                                    ' The running totals restart for each reader row, so the caps
                                    ' apply within one reader row, not across rows that share an
                                    ' employee.
                                    dclTotalWageSS = 0
                                    dclTotalWageMedi = 0
                                    decTotalEmployerSS = 0

                                    ' CInt throws on a DBNull department, which aborts the read
                                    ' through the inner Catch.
                                    intDept = CInt(rowsEmployees(0).Item(constDepartmentId))

                                    ' The additional Medicare threshold comes from the global
                                    ' Utility.g_Year and the employee's department, not from the
                                    ' year of datFirstDay.
                                    dclHiMedicareLimit = GetEmployeeHiMedicareWagesLimit(CStr(Utility.g_Year), intDept)

                                    strEmployeeKey = "" & objReader(constJobNo).ToString
                                    ' Sorting by DatePaid makes earlier paychecks use up the wage
                                    ' limits first, so any clipping falls on the later checks.
                                    rowsJobMaster = datDetailDB.Select(strEmployeeKey, constDatePaid)

                                    'assignment status
                                    blnIsAssginMentUS = False
                                    ' A null assignment flag counts as False, which selects the
                                    ' branches that read the earnings code flags.
                                    If Not IsDBNull(rowsEmployees(0).Item(constIsAssignment)) Then
                                        blnIsAssginMentUS = CBool(rowsEmployees(0).Item(constIsAssignment))
                                    End If

                                    'Loop every paycheck
                                    For intDB As Integer = 0 To rowsJobMaster.GetUpperBound(0)
                                        'for every paycheck
                                        dclEmployeeMedicareAcc = 0
                                        dclSSWage = 0
                                        dclEmployeeMedicareWage = 0
                                        dclAdditionalHiMediWage = 0
                                        dclEmployerSSWage = 0
                                        dclEmployerMedicareWage = 0

                                        ' The paid date alone decides the quarter test, the month
                                        ' index and the day index for this paycheck.
                                        datPaidDate = CDate(rowsJobMaster(intDB).Item(constDatePaid))

                                        Dim rowEarnJob() As DataRow

                                        strEmployeeKey = "" & rowsJobMaster(intDB).Item(constJobNo).ToString
                                        ' The work-date order doesn't change the result, because
                                        ' the caps are applied only after all of the paycheck's
                                        ' earning rows are summed.
                                        rowEarnJob = dtbEarnJobs.Select(strEmployeeKey, constSSNWorkDate)

                                        For intJob As Integer = 0 To rowEarnJob.GetUpperBound(0)
                                            ' The quarter (1 to 4) depends only on the paid date,
                                            ' so every earning row of one paycheck takes the same
                                            ' branch below.
                                            intQuarter = DatePart(DateInterval.Quarter, datPaidDate)

                                            ' In-period rows build every amount that is written to
                                            ' the arrays. Out-of-period rows, in the Else below,
                                            ' only build what the running totals need.
                                            If blnForAllYear Or intQuarter = Utility.g_Quarter Then
                                                ' HIMed rows take their flags from dtbEarns, other
                                                ' rows from dtbEarnJobsFICATax. Either Select must
                                                ' match at least one row, or indexing (0) throws.
                                                If CBool(rowEarnJob(intJob).Item(constHIMed)) Then
                                                    strEmployeeKey = "" & rowEarnJob(intJob).Item(constEarningsCodeId).ToString
                                                    rowEarnJobsOtherTax = dtbEarns.Select(strEmployeeKey)

                                                    If rowsEmployees(0).Item(constMediCAREToSS) And rowEarnJobsOtherTax(0).Item(constMediCAREToSS) Then
                                                        dclEmployeeMedicareAcc += rowEarnJob(intJob).Item(constSSNWage)
                                                    End If

                                                    ' For assignment employees, only the employee's own
                                                    ' FICA flags decide, and the same wage goes to both
                                                    ' the employer and employee sides.
                                                    If blnIsAssginMentUS Then
                                                        If CBool(rowsEmployees(0).Item(constFICASS)) Then
                                                            dclEmployerSSWage += rowEarnJob(intJob).Item(constSSNWage)
                                                            dclSSWage += rowEarnJob(intJob).Item(constSSNWage)
                                                        End If
                                                        If CBool(rowsEmployees(0).Item(constFICAMediCare)) Then
                                                            dclEmployerMedicareWage += rowEarnJob(intJob).Item(constHIMedWage)
                                                            dclEmployeeMedicareWage += rowEarnJob(intJob).Item(constHIMedWage)
                                                        End If
                                                    Else
                                                        ' For other employees, the employer side follows
                                                        ' only the earnings code's SSN and MediCARE flags.
                                                        If CBool(rowEarnJobsOtherTax(0).Item(constSSN)) Then
                                                            dclEmployerSSWage += rowEarnJob(intJob).Item(constSSNWage)
                                                        End If
                                                        If CBool(rowEarnJobsOtherTax(0).Item(constMediCARE)) Then
                                                            dclEmployerMedicareWage += rowEarnJob(intJob).Item(constHIMedWage)
                                                        End If

                                                        ' For the employee side, when the employee's FICASS
                                                        ' flag is set, the code's FICASS flag must also be
                                                        ' set. When it is not set, the code's SSN flag
                                                        ' decides alone. Example: with employee FICASS False
                                                        ' and code SSN True, the wage counts even if code
                                                        ' FICASS is False.
                                                        If (rowsEmployees(0).Item(constFICASS) And rowEarnJobsOtherTax(0).Item(constFICASS)) Or
                                                            (Not rowsEmployees(0).Item(constFICASS) And rowEarnJobsOtherTax(0).Item(constSSN)) Then
                                                            dclSSWage += rowEarnJob(intJob).Item(constSSNWage)
                                                        End If

                                                        ' Same rule for Medicare, pairing the employee's
                                                        ' FICAMediCare flag with the code's FICAMediCare and
                                                        ' MediCARE flags.
                                                        If (rowsEmployees(0).Item(constFICAMediCare) And rowEarnJobsOtherTax(0).Item(constFICAMediCare)) Or
                                                            (Not rowsEmployees(0).Item(constFICAMediCare) And rowEarnJobsOtherTax(0).Item(constMediCARE)) Then
                                                            dclEmployeeMedicareWage += rowEarnJob(intJob).Item(constHIMedWage)
                                                        End If
                                                    End If
                                                Else
                                                    strEmployeeKey = "" & rowEarnJob(intJob).Item(constEarningsCodeId).ToString
                                                    ' Earning rows without HIMed are matched by earnings
                                                    ' code in the job-level tax table instead.
                                                    rowEarnJobsOtherTax = dtbEarnJobsFICATax.Select(strEmployeeKey)

                                                    ' Type 2 codes read the same flags negated. Example:
                                                    ' a type 2 code with SSN False adds its wage to the
                                                    ' employer Social Security side. Any other type
                                                    ' reads the flags exactly as in the HIMed branch.
                                                    If rowEarnJobsOtherTax(0).Item(constEarningsType) = 2 Then
                                                        If rowsEmployees(0).Item(constMediCAREToSS) And Not rowEarnJobsOtherTax(0).Item(constMediCAREToSS) Then
                                                            dclEmployeeMedicareAcc += rowEarnJob(intJob).Item(constSSNWage)
                                                        End If

                                                        ' Assignment employees ignore the code flags here
                                                        ' too, so EarningsType changes nothing for them.
                                                        If blnIsAssginMentUS Then
                                                            If CBool(rowsEmployees(0).Item(constFICASS)) Then
                                                                dclEmployerSSWage += rowEarnJob(intJob).Item(constSSNWage)
                                                                dclSSWage += rowEarnJob(intJob).Item(constSSNWage)
                                                            End If
                                                            If CBool(rowsEmployees(0).Item(constFICAMediCare)) Then
                                                                dclEmployerMedicareWage += rowEarnJob(intJob).Item(constHIMedWage)
                                                                dclEmployeeMedicareWage += rowEarnJob(intJob).Item(constHIMedWage)
                                                            End If
                                                        Else
                                                            If Not rowEarnJobsOtherTax(0).Item(constSSN) Then
                                                                dclEmployerSSWage += rowEarnJob(intJob).Item(constSSNWage)
                                                            End If
                                                            If Not rowEarnJobsOtherTax(0).Item(constMediCARE) Then
                                                                dclEmployerMedicareWage += rowEarnJob(intJob).Item(constHIMedWage)
                                                            End If

                                                            ' Mirror of the non-negated rule, with every code
                                                            ' flag inverted for type 2.
                                                            If (rowsEmployees(0).Item(constFICASS) And Not rowEarnJobsOtherTax(0).Item(constFICASS)) Or
                                                                (Not rowsEmployees(0).Item(constFICASS) And Not rowEarnJobsOtherTax(0).Item(constSSN)) Then
                                                                dclSSWage += rowEarnJob(intJob).Item(constSSNWage)
                                                            End If

                                                            If (rowsEmployees(0).Item(constFICAMediCare) And Not rowEarnJobsOtherTax(0).Item(constFICAMediCare)) Or
                                                                (Not rowsEmployees(0).Item(constFICAMediCare) And Not rowEarnJobsOtherTax(0).Item(constMediCARE)) Then
                                                                dclEmployeeMedicareWage += rowEarnJob(intJob).Item(constHIMedWage)
                                                            End If
                                                        End If
                                                    Else
                                                        If rowsEmployees(0).Item(constMediCAREToSS) And Not rowEarnJobsOtherTax(0).Item(constMediCAREToSS) Then
                                                            dclEmployeeMedicareAcc += rowEarnJob(intJob).Item(constSSNWage)
                                                        End If

                                                        ' Non-type-2 job codes follow the same rules as the
                                                        ' HIMed branch, only reading their flags from
                                                        ' dtbEarnJobsFICATax.
                                                        If blnIsAssginMentUS Then
                                                            If CBool(rowsEmployees(0).Item(constFICASS)) Then
                                                                dclEmployerSSWage += rowEarnJob(intJob).Item(constSSNWage)
                                                                dclSSWage += rowEarnJob(intJob).Item(constSSNWage)
                                                            End If
                                                            If CBool(rowsEmployees(0).Item(constFICAMediCare)) Then
                                                                dclEmployerMedicareWage += rowEarnJob(intJob).Item(constHIMedWage)
                                                                dclEmployeeMedicareWage += rowEarnJob(intJob).Item(constHIMedWage)
                                                            End If
                                                        Else
                                                            If CBool(rowEarnJobsOtherTax(0).Item(constSSN)) Then
                                                                dclEmployerSSWage += rowEarnJob(intJob).Item(constSSNWage)
                                                            End If
                                                            If CBool(rowEarnJobsOtherTax(0).Item(constMediCARE)) Then
                                                                dclEmployerMedicareWage += rowEarnJob(intJob).Item(constHIMedWage)
                                                            End If

                                                            If (rowsEmployees(0).Item(constFICASS) And rowEarnJobsOtherTax(0).Item(constFICASS)) Or
                                                                (Not rowsEmployees(0).Item(constFICASS) And rowEarnJobsOtherTax(0).Item(constSSN)) Then
                                                                dclSSWage += rowEarnJob(intJob).Item(constSSNWage)
                                                            End If

                                                            If (rowsEmployees(0).Item(constFICAMediCare) And rowEarnJobsOtherTax(0).Item(constFICAMediCare)) Or
                                                                (Not rowsEmployees(0).Item(constFICAMediCare) And rowEarnJobsOtherTax(0).Item(constMediCARE)) Then
                                                                dclEmployeeMedicareWage += rowEarnJob(intJob).Item(constHIMedWage)
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            Else
                                                ' For out-of-period paychecks, the employer Social
                                                ' Security wage is decided from the code's SSN flag
                                                ' before any assignment check. Employer Medicare is
                                                ' never added, because only the employer Social
                                                ' Security running total needs it.
                                                If CBool(rowEarnJob(intJob).Item(constHIMed)) Then
                                                    strEmployeeKey = "" & rowEarnJob(intJob).Item(constEarningsCodeId).ToString
                                                    rowEarnJobsOtherTax = dtbEarns.Select(strEmployeeKey)

                                                    If CBool(rowEarnJobsOtherTax(0).Item(constSSN)) Then
                                                        dclEmployerSSWage += rowEarnJob(intJob).Item(constSSNWage)
                                                    End If

                                                    ' Assignment employees here add only employee-side
                                                    ' amounts, driven by their own FICA flags.
                                                    If blnIsAssginMentUS Then
                                                        If CBool(rowsEmployees(0).Item(constFICASS)) Then
                                                            dclSSWage += rowEarnJob(intJob).Item(constSSNWage)
                                                        End If
                                                        If CBool(rowsEmployees(0).Item(constFICAMediCare)) Then
                                                            dclEmployeeMedicareWage += rowEarnJob(intJob).Item(constHIMedWage)
                                                        End If
                                                    Else
                                                        ' Same employee-side pairing rule as in the
                                                        ' in-period branch, used only to advance the running
                                                        ' totals.
                                                        If (rowsEmployees(0).Item(constFICASS) And rowEarnJobsOtherTax(0).Item(constFICASS)) Or
                                                            (Not rowsEmployees(0).Item(constFICASS) And rowEarnJobsOtherTax(0).Item(constSSN)) Then
                                                            dclSSWage += rowEarnJob(intJob).Item(constSSNWage)
                                                        End If

                                                        If (rowsEmployees(0).Item(constFICAMediCare) And rowEarnJobsOtherTax(0).Item(constFICAMediCare)) Or
                                                            (Not rowsEmployees(0).Item(constFICAMediCare) And rowEarnJobsOtherTax(0).Item(constMediCARE)) Then
                                                            dclEmployeeMedicareWage += rowEarnJob(intJob).Item(constHIMedWage)
                                                        End If
                                                    End If
                                                Else
                                                    strEmployeeKey = "" & rowEarnJob(intJob).Item(constEarningsCodeId).ToString
                                                    rowEarnJobsOtherTax = dtbEarnJobsFICATax.Select(strEmployeeKey)

                                                    ' The same type 2 negation applies to out-of-period
                                                    ' rows.
                                                    If rowEarnJobsOtherTax(0).Item(constEarningsType) = 2 Then
                                                        If Not rowEarnJobsOtherTax(0).Item(constSSN) Then
                                                            dclEmployerSSWage += rowEarnJob(intJob).Item(constSSNWage)
                                                        End If

                                                        If blnIsAssginMentUS Then
                                                            If CBool(rowsEmployees(0).Item(constFICASS)) Then
                                                                dclSSWage += rowEarnJob(intJob).Item(constSSNWage)
                                                            End If
                                                            If CBool(rowsEmployees(0).Item(constFICAMediCare)) Then
                                                                dclEmployeeMedicareWage += rowEarnJob(intJob).Item(constHIMedWage)
                                                            End If
                                                        Else
                                                            If (rowsEmployees(0).Item(constFICASS) And Not rowEarnJobsOtherTax(0).Item(constFICASS)) Or
                                                                (Not rowsEmployees(0).Item(constFICASS) And Not rowEarnJobsOtherTax(0).Item(constSSN)) Then
                                                                dclSSWage += rowEarnJob(intJob).Item(constSSNWage)
                                                            End If

                                                            If (rowsEmployees(0).Item(constFICAMediCare) And Not rowEarnJobsOtherTax(0).Item(constFICAMediCare)) Or
                                                                (Not rowsEmployees(0).Item(constFICAMediCare) And Not rowEarnJobsOtherTax(0).Item(constMediCARE)) Then
                                                                dclEmployeeMedicareWage += rowEarnJob(intJob).Item(constHIMedWage)
                                                            End If
                                                        End If
                                                    Else
                                                        ' Other code types read the flags as they stand.
                                                        If CBool(rowEarnJobsOtherTax(0).Item(constSSN)) Then
                                                            dclEmployerSSWage += rowEarnJob(intJob).Item(constSSNWage)
                                                        End If

                                                        If blnIsAssginMentUS Then
                                                            If CBool(rowsEmployees(0).Item(constFICASS)) Then
                                                                dclSSWage += rowEarnJob(intJob).Item(constSSNWage)
                                                            End If
                                                            If CBool(rowsEmployees(0).Item(constFICAMediCare)) Then
                                                                dclEmployeeMedicareWage += rowEarnJob(intJob).Item(constHIMedWage)
                                                            End If
                                                        Else
                                                            If (rowsEmployees(0).Item(constFICASS) And rowEarnJobsOtherTax(0).Item(constFICASS)) Or
                                                                (Not rowsEmployees(0).Item(constFICASS) And rowEarnJobsOtherTax(0).Item(constSSN)) Then
                                                                dclSSWage += rowEarnJob(intJob).Item(constSSNWage)
                                                            End If

                                                            If (rowsEmployees(0).Item(constFICAMediCare) And rowEarnJobsOtherTax(0).Item(constFICAMediCare)) Or
                                                                (Not rowsEmployees(0).Item(constFICAMediCare) And rowEarnJobsOtherTax(0).Item(constMediCARE)) Then
                                                                dclEmployeeMedicareWage += rowEarnJob(intJob).Item(constHIMedWage)
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If

                                        Next intJob

                                        ' Example: with a limit of 1000, a running total of 900
                                        ' and a paycheck of 250, 1000 < 1150, so dclSSWage becomes
                                        ' 100. Once the total reaches 1000, later paychecks get 0.
                                        If decSSLimitCombinedEmployerTF <= dclTotalWageSS Then
                                            dclSSWage = 0
                                        Else
                                            If decSSLimitCombinedEmployerTF < dclTotalWageSS + dclSSWage Then
                                                dclSSWage = decSSLimitCombinedEmployerTF - dclTotalWageSS
                                            End If
                                        End If

                                        ' Same clipping for the employer side, against
                                        ' decTotalEmployerSS.
                                        If decSSLimitCombinedEmployerTF <= decTotalEmployerSS Then
                                            dclEmployerSSWage = 0
                                        Else
                                            If decSSLimitCombinedEmployerTF < decTotalEmployerSS + dclEmployerSSWage Then
                                                dclEmployerSSWage = decSSLimitCombinedEmployerTF - decTotalEmployerSS
                                            End If
                                        End If

                                        'Calculate additional hi-medicare
                                        If dclHiMedicareLimit <= dclTotalWageMedi Then
                                            ' Once earlier Medicare wages have reached the
                                            ' threshold, the whole Medicare wage of this paycheck
                                            ' counts as additional.
                                            dclAdditionalHiMediWage = dclEmployeeMedicareWage
                                        Else
                                            ' Otherwise only the part above the threshold counts.
                                            ' Example: threshold 1000, total 800, paycheck 300
                                            ' gives 100. Below the threshold the amount stays at
                                            ' the zero set at the top of the paycheck.
                                            If dclHiMedicareLimit < dclTotalWageMedi + dclEmployeeMedicareWage Then
                                                dclAdditionalHiMediWage = dclTotalWageMedi + dclEmployeeMedicareWage - dclHiMedicareLimit
                                            End If
                                        End If

                                        ' Only in-period paychecks are written. This repeats the
                                        ' quarter test, using the value left from the earning-row
                                        ' loop.
                                        If blnForAllYear Or intQuarter = Utility.g_Quarter Then
                                            If blnForAllYear Then
                                                ' For a whole-year run, the calendar month becomes
                                                ' the first array index.
                                                intMonth = DatePart(DateInterval.Month, datPaidDate)
                                            Else
                                                ' For a quarter run, the month is folded to its
                                                ' position in the quarter. Example: May gives 2 and
                                                ' December gives 3.
                                                Select Case DatePart(DateInterval.Month, datPaidDate)
                                                    Case 1, 4, 7, 10
                                                        intMonth = 1
                                                    Case 2, 5, 8, 11
                                                        intMonth = 2
                                                    Case 3, 6, 9, 12
                                                        intMonth = 3
                                                End Select
                                            End If

                                            ' The day of the month (1 to 31) becomes the second
                                            ' array index.
                                            intDay = DatePart(DateInterval.Day, datPaidDate)

                                            ' The += adds rather than assigns, so several
                                            ' paychecks on the same date sum into one cell.
                                            arrSSWages(intMonth, intDay) += dclSSWage
                                            arrMedWages(intMonth, intDay) += dclEmployeeMedicareWage
                                            arrAddHiMedWages(intMonth, intDay) += dclAdditionalHiMediWage
                                            arrEmployerSSWages(intMonth, intDay) += dclEmployerSSWage
                                            arrEmployerMedWages(intMonth, intDay) += dclEmployerMedicareWage


                                        End If
                                        ' The totals advance whether or not the paycheck was
                                        ' written, so out-of-period checks still count toward the
                                        ' limits of later ones. Social Security adds capped
                                        ' amounts; Medicare adds the full wage.
                                        dclTotalWageSS += dclSSWage
                                        dclTotalWageMedi += dclEmployeeMedicareWage
                                        decTotalEmployerSS += dclEmployerSSWage
                                    Next

                                End If
                            End While
                        End Using
                    Catch ex As Exception
                        ' Only a message is shown. Amounts already added to the arrays stay there,
                        ' and the caller receives no error signal.
                        MsgBox(ex.Message)
                    Finally
                        sc.Close()
                    End Try
                End Using
            End Using

        Catch ex As Exception
            ' Failures while loading the tables or building the SQL land here, before any array
            ' cell has been changed.
            MsgBox(ex.Message)
        End Try

    End Sub

End Module
