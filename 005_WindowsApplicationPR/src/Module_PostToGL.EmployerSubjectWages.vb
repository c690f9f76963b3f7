' Totals wages subject to each tax, per employee, from checks of type 2 dated in a range, and
' stores the totals in a table the caller passes in. Checks are grouped by employee. Each check's
' pay lines and pre-tax deduction lines are found by matching PostID to the check Id, and each
' amount goes into a tax bucket when both the employee's flag and the line's flag allow it. When
' calculating, the method first calls itself without calculating, over the year-to-date days
' before the range. It uses that result to cap the social security, FUTA, SDI and SUI buckets at
' their yearly limits.
Option Explicit On


Partial Module Module_PostToGL

    ''' <summary>
    ''' Totals wages subject to each tax on regular checks dated in the range (only unposted ones
    ''' when blnCalculate is True, posted and unposted otherwise) and writes
    ''' them to htSubjectWages under keys 0 to 10. Key 0 holds a String; keys 1 to 10 hold Decimals.
    ''' Keys are added with Add, so the table passed in must not already hold them. If it does, or
    ''' if anything else fails, the caller gets an empty table.
    ''' </summary>
    Friend Sub GetEmployerSubjestWagesInfoToPost(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByRef htSubjectWages As Hashtable, Optional ByVal strState As String = Nothing, Optional ByVal strEmpID As String = Nothing, Optional ByVal blnCalculate As Boolean = True)
        ' Empty table handed back through the ByRef parameter when anything in the Try block
        ' throws.
        Dim sm As New Hashtable()

        Dim dblTaxOver As Decimal = 0
        Dim dblUnemplTax As Decimal = 0
        Dim dblNewTOASDI As Decimal = 0
        Dim dblNewSOASDI As Decimal = 0
        Dim dblNewTOMED As Decimal = 0
        Dim dblNewSOMED As Decimal = 0
        Dim dblSWTTax As Decimal = 0
        Dim dblSDITax As Decimal = 0
        Dim dblSUITax As Decimal = 0
        Dim dblLocalTax As Decimal = 0
        Dim dblOLocalTax As Decimal = 0

        ' All three queries below are deferred and are only run while the loops enumerate them, so
        ' this context must stay open until the loops finish; Finally disposes it.
        Dim db As MyDatabaseContext = New MyDatabaseContext(Utility.g_strConnectionString)
        ' January 1 of the range's year; the year-to-date lookup runs from here up to the day
        ' before datFirstDay.
        Dim datBeginYear As New Date(datFirstDay.Year, 1, 1)

        Dim dblSSLimit As Decimal = 0
        Dim dblSDILimit As Decimal = 0
        Dim dblSUILimit As Decimal = 0
        Dim dblUnmplLimit As Decimal = 0

        ' Holds one employee's prior year-to-date totals, using the same keys as htSubjectWages.
        ' It is declared once, outside the employee loop, and is replaced only when a year-to-date
        ' lookup runs. If datFirstDay is January 1, it stays the empty table created here.
        Dim ht As New Hashtable()

        Dim objRows As Object

        ' Limits are only needed for capping, so the lookups are skipped on the uncapped pass, and
        ' all four stay 0 there.
        If blnCalculate = True Then
            dblSSLimit = GetEmployerSocialSecurityTaxLimit(datFirstDay.Year)
            dblSDILimit = GetStateSetupInfo(datFirstDay.Year, strState, 5)
            dblSUILimit = GetStateSetupInfo(datFirstDay.Year, strState, 3)
            dblUnmplLimit = GetEmployerFUTATaxLimit(datFirstDay.Year)
        End If

        Try

            ' The GLPosted test drops posted checks only when calculating. The uncapped pass
            ' therefore counts every check in its range, so year-to-date totals include wages that
            ' were already posted.
            Dim q = From ci In db.Main_CheckRegister _
                    Where (ci.GLPosted = 0 OrElse Not blnCalculate) AndAlso (CDate(ci.CheckDate) >= datFirstDay And CDate(ci.CheckDate) <= datLastDay) AndAlso ci.CheckType.Equals(2) _
                    Group By ci.IdEmployee Into Group _
                    Select IdEmployee, CheckGroup = Group

            ' Repeats the date, posting and check-type filter of q, so that the per-check PostID
            ' lookup only sees lines from checks that q also picked.
            Dim q1 = From p In db.PR_PayInformation _
                     Join pt In db.PR_PayType On p.IdDescription Equals pt.IdDescription _
                     Where (CDate(p.Main_CheckRegister.CheckDate) >= datFirstDay And CDate(p.Main_CheckRegister.CheckDate) <= datLastDay) _
                     AndAlso (p.Main_CheckRegister.GLPosted = 0 OrElse Not blnCalculate) _
                     AndAlso p.Main_CheckRegister.CheckType.Equals(2) _
                     Select p.PostID,
                            p.TotalAmount,
                            pt.FWT,
                            pt.FICA,
                            pt.MED,
                            pt.FUTA,
                            pt.SWT,
                            pt.SDI,
                            pt.SUI,
                            pt.Local,
                            pt.OLocal,
                            pt.EFICA,
                            pt.EMED

            ' Same as q1, but joined to pre-tax deductions and carrying TaxMethod, which decides
            ' whether the deduction flags are read directly or inverted.
            Dim q2 = From p In db.PR_PayInformation _
                     Join pt In db.PR_PreTaxDeduction On p.IdDescription Equals pt.IdDescription _
                     Where (CDate(p.Main_CheckRegister.CheckDate) >= datFirstDay And CDate(p.Main_CheckRegister.CheckDate) <= datLastDay) _
                     AndAlso (p.Main_CheckRegister.GLPosted = 0 OrElse Not blnCalculate) _
                     AndAlso p.Main_CheckRegister.CheckType.Equals(2) _
                     Select p.PostID,
                            p.TotalAmount,
                            p.TaxMethod,
                            pt.FWT,
                            pt.FICA,
                            pt.MED,
                            pt.FUTA,
                            pt.SWT,
                            pt.SDI,
                            pt.SUI,
                            pt.Local,
                            pt.OLocal,
                            pt.EFICA,
                            pt.EMED

            ' Bucket totals for one employee, reset for each group so they can be capped against
            ' that employee's own year-to-date figures.
            For Each cr1 In q
                Dim decBeforeFWT As Decimal = 0
                Dim decBeforeSDI As Decimal = 0
                Dim decBeforeSUI As Decimal = 0
                Dim decBeforeLocal As Decimal = 0
                Dim decBeforeFICA As Decimal = 0
                Dim decBeforeMed As Decimal = 0
                Dim decBeforeSWT As Decimal = 0
                Dim decBeforeEFICA As Decimal = 0
                Dim decBeforeEMED As Decimal = 0
                Dim decBeforeFUTA As Decimal = 0
                Dim decBeforeOLocal As Decimal = 0

                Dim blnIsSelectedEmployee As Boolean
                ' With no strEmpID every employee is included. Otherwise the employee Id is
                ' compared numerically, so a non-numeric strEmpID throws and the caller gets the
                ' empty table.
                If IsNothing(strEmpID) Then
                    blnIsSelectedEmployee = True
                Else
                    blnIsSelectedEmployee = IIf(cr1.IdEmployee = CDbl(strEmpID), True, False)
                End If

                If blnIsSelectedEmployee = True Then

                    If blnCalculate = True Then

                        ' A year-to-date lookup is only needed when the range starts after January
                        ' 1; a range starting on January 1 has no earlier wages to cap against.
                        If datBeginYear < datFirstDay Then

                            ht = New Hashtable()

                            Dim datBefDate As Date
                            datBefDate = datFirstDay.AddDays(-1)

                            ' Recursive uncapped pass for just this employee. Because blnCalculate
                            ' is False, it neither recurses again nor applies limits. Example:
                            ' datFirstDay of April 1 gives an inner range of January 1 to March
                            ' 31.
                            GetEmployerSubjestWagesInfoToPost(datBeginYear, datBefDate, ht, strState, cr1.IdEmployee, False)

                        End If

                    End If

                    For Each cf In cr1.CheckGroup

                        ' Composes a new query over q1 for this check, which runs when it is
                        ' enumerated, once per check.
                        objRows = From ect In q1 Where ect.PostID = cf.Id
                        For Each c1 As Object In objRows
                            ' A pay line counts toward a bucket only when the employee is subject
                            ' to that tax and the pay type is flagged for it.
                            If cf.PR_EmployeeInfo.FWT AndAlso c1.FWT Then
                                decBeforeFWT += c1.TotalAmount
                            End If

                            If cf.PR_EmployeeInfo.FICA AndAlso c1.FICA Then
                                decBeforeFICA += c1.TotalAmount
                            End If

                            If cf.PR_EmployeeInfo.MED AndAlso c1.Med Then
                                decBeforeMed += c1.TotalAmount
                            End If

                            If cf.PR_EmployeeInfo.FUTA AndAlso c1.FUTA Then
                                decBeforeFUTA += c1.TotalAmount
                            End If

                            If cf.PR_EmployeeInfo.SWT AndAlso c1.SWT Then
                                decBeforeSWT += c1.TotalAmount
                            End If

                            If cf.PR_EmployeeInfo.SDI AndAlso c1.SDI Then
                                decBeforeSDI += c1.TotalAmount
                            End If

                            If cf.PR_EmployeeInfo.SUI AndAlso c1.SUI Then
                                decBeforeSUI += c1.TotalAmount
                            End If

                            If cf.PR_EmployeeInfo.Local AndAlso c1.Local Then
                                decBeforeLocal += c1.TotalAmount
                            End If

                            If cf.PR_EmployeeInfo.OLocal AndAlso c1.OLocal Then
                                decBeforeOLocal += c1.TotalAmount
                            End If

                            ' For in-house employees, the employer EFICA and EMED amounts follow
                            ' the employee's FICA and MED flags. For others they follow the pay
                            ' type's FICA and MED flags, not an employer flag.
                            If cf.PR_EmployeeInfo.EmpType = EEmployeeType.EEmpInHouse Then
                                If cf.PR_EmployeeInfo.FICA Then
                                    decBeforeEFICA += c1.EFICA
                                End If

                                If cf.PR_EmployeeInfo.MED Then decBeforeEMED += c1.EMED
                            Else

                                If c1.FICA Then decBeforeEFICA += c1.EFICA
                                If c1.Med Then decBeforeEMED += c1.EMED

                            End If
                        Next

                        objRows = From cp In q2 Where cp.PostID = cf.Id
                        For Each c2 In objRows
                            ' With TaxMethod 2 the deduction's flags are read inverted: the amount
                            ' is added when the employee is subject to the tax and the deduction
                            ' is not flagged for it. Example: employee FWT on, deduction FWT off,
                            ' amount 50, so 50 is added to decBeforeFWT. Any other TaxMethod uses
                            ' the flags directly, as for pay lines.
                            If c2.TaxMethod = 2 Then

                                If cf.PR_EmployeeInfo.FWT AndAlso Not c2.FWT Then decBeforeFWT += c2.TotalAmount
                                If cf.PR_EmployeeInfo.FICA AndAlso Not c2.FICA Then decBeforeFICA += c2.TotalAmount
                                If cf.PR_EmployeeInfo.MED AndAlso Not c2.Med Then decBeforeMed += c2.TotalAmount
                                If cf.PR_EmployeeInfo.FUTA AndAlso Not c2.FUTA Then decBeforeFUTA += c2.TotalAmount
                                If cf.PR_EmployeeInfo.SWT AndAlso Not c2.SWT Then decBeforeSWT += c2.TotalAmount
                                If cf.PR_EmployeeInfo.SDI AndAlso Not c2.SDI Then decBeforeSDI += c2.TotalAmount
                                If cf.PR_EmployeeInfo.SUI AndAlso Not c2.SUI Then decBeforeSUI += c2.TotalAmount
                                If cf.PR_EmployeeInfo.Local AndAlso Not c2.Local Then decBeforeLocal += c2.TotalAmount
                                If cf.PR_EmployeeInfo.OLocal AndAlso Not c2.OLocal Then decBeforeOLocal += c2.TotalAmount

                                If cf.PR_EmployeeInfo.EmpType = EEmployeeType.EEmpInHouse Then

                                    ' For in-house employees the employer amounts follow the
                                    ' employee's own flags, which are not reversed.
                                    If cf.PR_EmployeeInfo.FICA Then
                                        decBeforeEFICA += c2.EFICA
                                    End If

                                    If cf.PR_EmployeeInfo.MED Then
                                        decBeforeEMED += c2.EMED
                                    End If

                                Else

                                    ' Non-in-house employer amounts use the same inversion as the
                                    ' wage buckets above.
                                    If Not c2.FICA Then
                                        decBeforeEFICA += c2.EFICA
                                    End If

                                    If Not c2.Med Then
                                        decBeforeEMED += c2.EMED
                                    End If

                                End If

                            Else

                                ' The TaxMethod other than 2 branch mirrors the pay-line rules
                                ' exactly.
                                If cf.PR_EmployeeInfo.FWT AndAlso c2.FWT Then decBeforeFWT += c2.TotalAmount
                                If cf.PR_EmployeeInfo.FICA AndAlso c2.FICA Then decBeforeFICA += c2.TotalAmount
                                If cf.PR_EmployeeInfo.MED AndAlso c2.Med Then decBeforeMed += c2.TotalAmount
                                If cf.PR_EmployeeInfo.FUTA AndAlso c2.FUTA Then decBeforeFUTA += c2.TotalAmount
                                If cf.PR_EmployeeInfo.SWT AndAlso c2.SWT Then decBeforeSWT += c2.TotalAmount
                                If cf.PR_EmployeeInfo.SDI AndAlso c2.SDI Then decBeforeSDI += c2.TotalAmount
                                If cf.PR_EmployeeInfo.SUI AndAlso c2.SUI Then decBeforeSUI += c2.TotalAmount
                                If cf.PR_EmployeeInfo.Local AndAlso c2.Local Then decBeforeLocal += c2.TotalAmount
                                If cf.PR_EmployeeInfo.OLocal AndAlso c2.OLocal Then decBeforeOLocal += c2.TotalAmount

                                If cf.PR_EmployeeInfo.EmpType = EEmployeeType.EEmpInHouse Then

                                    If cf.PR_EmployeeInfo.FICA Then
                                        decBeforeEFICA += c2.EFICA
                                    End If

                                    If cf.PR_EmployeeInfo.MED Then
                                        decBeforeEMED += c2.EMED
                                    End If

                                Else

                                    If c2.FICA Then
                                        decBeforeEFICA += c2.EFICA
                                    End If

                                    If c2.Med Then
                                        decBeforeEMED += c2.EMED
                                    End If

                                End If

                            End If
                        Next

                    Next

                    ' These buckets have no yearly limit, so they are summed as they are on both
                    ' passes.
                    dblTaxOver += decBeforeFWT
                    dblNewTOMED += decBeforeMed
                    dblNewSOMED += decBeforeEMED
                    dblSWTTax += decBeforeSWT
                    dblLocalTax += decBeforeLocal
                    dblOLocalTax += decBeforeOLocal

                    If blnCalculate Then

                        ' Adds only the part of this period's wages that fits under the yearly
                        ' limit. Example: limit 100, prior 90, current 20: 90 + 20 exceeds 100, so
                        ' 10 is added. With a prior of 100 nothing is added, and with a prior of
                        ' 50 all 20 is added.
                        If decBeforeFICA > 0 Then
                            ' The empty branch means the employee had already reached the limit
                            ' before the range, so nothing is counted.
                            If ht(1) >= dblSSLimit Then
                            ElseIf ht(1) + decBeforeFICA <= dblSSLimit Then
                                dblNewTOASDI += decBeforeFICA
                            Else
                                dblNewTOASDI += dblSSLimit - ht(1)
                            End If
                        End If

                        ' Employer social security wages are capped against the prior employer
                        ' total under key 9, using the same limit as the employee side.
                        If decBeforeEFICA > 0 Then
                            If ht(9) >= dblSSLimit Then
                            ElseIf ht(9) + decBeforeEFICA <= dblSSLimit Then
                                dblNewSOASDI += decBeforeEFICA
                            Else
                                dblNewSOASDI += dblSSLimit - ht(9)
                            End If
                        End If

                        ' FUTA wages are capped against the prior total under key 3 and the FUTA
                        ' limit.
                        If decBeforeFUTA > 0 Then
                            If ht(3) >= dblUnmplLimit Then
                            ElseIf ht(3) + decBeforeFUTA <= dblUnmplLimit Then
                                dblUnemplTax += decBeforeFUTA
                            Else
                                dblUnemplTax += dblUnmplLimit - ht(3)
                            End If
                        End If

                        ' SDI and SUI use the state limits looked up for strState, against prior
                        ' keys 5 and 6.
                        If decBeforeSDI > 0 Then
                            If ht(5) >= dblSDILimit Then
                            ElseIf ht(5) + decBeforeSDI <= dblSDILimit Then
                                dblSDITax += decBeforeSDI
                            Else
                                dblSDITax += dblSDILimit - ht(5)
                            End If
                        End If

                        If decBeforeSUI > 0 Then
                            If ht(6) >= dblSUILimit Then
                            ElseIf ht(6) + decBeforeSUI <= dblSUILimit Then
                                dblSUITax += decBeforeSUI
                            Else
                                dblSUITax += dblSUILimit - ht(6)
                            End If
                        End If

                    Else

                        ' The uncapped path, used by the year-to-date pass, adds the full amounts
                        ' so that ht holds the real prior totals that the caps are measured
                        ' against.
                        dblNewTOASDI += decBeforeFICA
                        dblNewSOASDI += decBeforeEFICA
                        dblUnemplTax += decBeforeFUTA
                        dblSDITax += decBeforeSDI
                        dblSUITax += decBeforeSUI

                    End If

                End If
            Next

            ' Key 0 is stored as text, so readers must convert it back before doing arithmetic
            ' with it.
            htSubjectWages.Add(0, dblTaxOver.ToString())

            htSubjectWages.Add(1, dblNewTOASDI)
            htSubjectWages.Add(2, dblNewTOMED)

            htSubjectWages.Add(3, dblUnemplTax)
            htSubjectWages.Add(4, dblSWTTax)

            htSubjectWages.Add(5, dblSDITax)
            htSubjectWages.Add(6, dblSUITax)

            htSubjectWages.Add(7, dblLocalTax)
            htSubjectWages.Add(8, dblOLocalTax)

            ' Keys 9 and 10 hold the employer-side social security and Medicare wages; key 9 is
            ' capped and key 10 is not.
            htSubjectWages.Add(9, dblNewSOASDI)
            htSubjectWages.Add(10, dblNewSOMED)

        Catch ex As Exception
            ' Any failure, including one inside the year-to-date recursion, ends up here. A failed
            ' inner call leaves ht empty rather than stopping the outer pass.
            htSubjectWages = sm
        Finally
            ' Runs on both the success and the failure path. Each recursive call opens and
            ' disposes its own context.
            db.Dispose()
        End Try


    End Sub

End Module
