' Totals the tax returns ask of the payroll checks that no file had: written from their callers
' over the company database (checks are Main_CheckRegister rows of type 2 that are not void, their
' pay lines PR_PayInformation rows subject to the taxes their pay type PR_PayType marks).
Partial Module Module_Calculation

    ''' <summary>
    ''' Goes through the payroll checks of the year up to datLastDay of the employees of one kind
    ''' (PR_EmployeeType), each employee's checks in date order, and adds into the arrays at (month,
    ''' day of the check): the employee's social security wages (up to the year's wage base), the
    ''' employee's Medicare wages, the employer's social security wages (up to the wage base), the
    ''' employer's Medicare wages, and the Medicare wages above the additional-Medicare threshold.
    ''' With blnForAllYear the month is 1 to 12; otherwise only the checks of quarter g_Quarter are
    ''' placed, month 1 to 3 within the quarter. Earlier checks only use up the limits. The arrays are
    ''' added to, never cleared, so they need at least 13 (or 4) by 32 entries.
    ''' </summary>
    Friend Sub GetTaxLiabilityForEmployee(ByVal datFirstDay As Date, ByVal datLastDay As Date,
                                          ByRef arrSSWages As Decimal(,), ByRef arrMedWages As Decimal(,),
                                          ByRef arrEmployerSSWages As Decimal(,), ByRef arrEmployerMedWages As Decimal(,),
                                          ByRef arrAddHiMedWages As Decimal(,), ByVal intEmpType As Integer,
                                          Optional ByVal blnForAllYear As Boolean = False)
        Dim datYearFirstDay As New Date(datFirstDay.Year, 1, 1)
        Dim decSSLimit As Decimal = GetEmployerSocialSecurityTaxLimit(datYearFirstDay.Year)
        Dim decHiMedLimit As Decimal = GetEmployeeHiMedicareWagesLimit(datYearFirstDay.Year, 0)
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
                db.ObjectTrackingEnabled = False
                Dim flags = PayTypeFlags(db)
                Dim lines = (From p In PayrollPayLines(db, datYearFirstDay, datLastDay)
                             Where p.Main_CheckRegister.PR_EmployeeInfo.EmpType = intEmpType
                             Select p.IdDescription, p.TotalAmount, p.Main_CheckRegister.CheckDate, p.PostID, p.Main_CheckRegister.IdEmployee).ToList
                Dim subject = Function(id As Long?, flag As Func(Of PR_PayType, Boolean?)) id.HasValue AndAlso flags.ContainsKey(id.Value) AndAlso flag(flags(id.Value)).GetValueOrDefault

                For Each employee In lines.GroupBy(Function(l) l.IdEmployee)
                    Dim decSSTotal As Decimal = 0
                    Dim decEmployerSSTotal As Decimal = 0
                    Dim decMedTotal As Decimal = 0
                    For Each check In employee.GroupBy(Function(l) New With {Key l.PostID, Key l.CheckDate}).OrderBy(Function(c) c.Key.CheckDate)
                        Dim decSS As Decimal = check.Where(Function(l) subject(l.IdDescription, Function(t) t.FICA)).Sum(Function(l) l.TotalAmount.GetValueOrDefault)
                        Dim decMed As Decimal = check.Where(Function(l) subject(l.IdDescription, Function(t) t.MED)).Sum(Function(l) l.TotalAmount.GetValueOrDefault)
                        Dim decEmployerSS As Decimal = check.Where(Function(l) subject(l.IdDescription, Function(t) t.EFICA)).Sum(Function(l) l.TotalAmount.GetValueOrDefault)
                        Dim decEmployerMed As Decimal = check.Where(Function(l) subject(l.IdDescription, Function(t) t.EMED)).Sum(Function(l) l.TotalAmount.GetValueOrDefault)

                        ' Social security wages stop at the year's wage base, for the employee and the
                        ' employer each; Medicare wages above the threshold also owe the additional tax.
                        If decSSLimit > 0 Then
                            decSS = Math.Max(0D, Math.Min(decSS, decSSLimit - decSSTotal))
                            decEmployerSS = Math.Max(0D, Math.Min(decEmployerSS, decSSLimit - decEmployerSSTotal))
                        End If
                        Dim decAddHiMed As Decimal = Math.Max(0D, decMedTotal + decMed - Math.Max(decHiMedLimit, decMedTotal))

                        Dim datPaid As Date = check.Key.CheckDate.Value
                        Dim intQuarter As Integer = (datPaid.Month - 1) \ 3 + 1
                        If datPaid >= datFirstDay AndAlso (blnForAllYear OrElse intQuarter = g_Quarter) Then
                            Dim intMonth As Integer = If(blnForAllYear, datPaid.Month, (datPaid.Month - 1) Mod 3 + 1)
                            arrSSWages(intMonth, datPaid.Day) += decSS
                            arrMedWages(intMonth, datPaid.Day) += decMed
                            arrEmployerSSWages(intMonth, datPaid.Day) += decEmployerSS
                            arrEmployerMedWages(intMonth, datPaid.Day) += decEmployerMed
                            arrAddHiMedWages(intMonth, datPaid.Day) += decAddHiMed
                        End If
                        decSSTotal += decSS
                        decEmployerSSTotal += decEmployerSS
                        decMedTotal += decMed
                    Next
                Next
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The wages of the period in a state that are taxable for its unemployment tax: each employee's
    ''' (not 1099) wages subject to the state's SUI (by the pay lines' SUI code), up to the cap per
    ''' employee for the year (wages paid earlier in the year use it up), summed; nothing when the
    ''' cap is 0. The same job as GetStateSubjestWagesForSUI, whose SQL reads another version's
    ''' tables; strEmployeeID (an employee's record id) limits it to one employee.
    ''' </summary>
    Friend Function GetStateTaxableWagesForSUI(ByVal datQuarterFirstDay As Date, ByVal datQuarterLastDay As Date, ByVal strState As String,
                                               Optional ByVal dblSUIMaxSubjectWages As Decimal = 0, Optional ByVal strEmployeeID As String = Nothing) As Decimal
        Dim decTotal As Decimal = 0
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
                db.ObjectTrackingEnabled = False
                Dim flags = PayTypeFlags(db)
                Dim lines = (From p In PayrollPayLines(db, New Date(datQuarterFirstDay.Year, 1, 1), datQuarterLastDay)
                             Where p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> CInt(PR_EmployeeType._1099)
                             Select p.IdDescription, p.TotalAmount, p.SUICode, p.Main_CheckRegister.CheckDate, p.Main_CheckRegister.IdEmployee).ToList
                For Each employee In lines.Where(Function(l) IsSameState(l.SUICode, strState) AndAlso l.IdDescription.HasValue AndAlso flags.ContainsKey(l.IdDescription.Value) AndAlso
                                                      flags(l.IdDescription.Value).SUI.GetValueOrDefault).GroupBy(Function(l) l.IdEmployee)
                    If strEmployeeID IsNot Nothing AndAlso employee.Key.ToString <> strEmployeeID Then Continue For
                    Dim decBefore As Decimal = employee.Where(Function(l) l.CheckDate < datQuarterFirstDay).Sum(Function(l) l.TotalAmount.GetValueOrDefault)
                    Dim decWages As Decimal = employee.Where(Function(l) l.CheckDate >= datQuarterFirstDay).Sum(Function(l) l.TotalAmount.GetValueOrDefault)
                    decTotal += Math.Max(0D, Math.Min(decWages, dblSUIMaxSubjectWages - decBefore))
                Next
            End Using
        Catch ex As Exception
        End Try
        Return decTotal
    End Function

    ''' <summary>
    ''' The postal code of a state given by its name (g_strState, "Nevada" gives "NV"), the form the
    ''' employees' and pay lines' state and SUI codes take; a code or another value comes back as it is.
    ''' </summary>
    Friend Function GetStateCode(ByVal strState As String) As String
        Dim strCode As String = Nothing
        Return If(strState IsNot Nothing AndAlso m_StateCodes.TryGetValue(strState, strCode), strCode, strState)
    End Function

    ''' <summary>The name of a state given by its postal code ("NV" gives "Nevada"); a name or another value comes back as it is.</summary>
    Friend Function GetStateName(ByVal strState As String) As String
        Dim name = m_StateCodes.FirstOrDefault(Function(s) String.Equals(s.Value, strState, StringComparison.OrdinalIgnoreCase)).Key
        Return If(name, strState)
    End Function

End Module
