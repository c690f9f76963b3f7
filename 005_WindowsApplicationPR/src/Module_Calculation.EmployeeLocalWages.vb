
' For one employee and a date range, totals the amounts on type-2 checks that count toward local
' subject wages, returning a Single. Pay lines are joined to pay types, and non-pay lines are
' joined to pre-tax deductions. The two sets are merged only when the second has rows, then
' grouped by employee. Each line is added according to the employee's local flag, the line's local
' flag and its tax method. Any exception makes the result 0.
Partial Module Module_Calculation
    Friend Function GetLocalSubjestWagesInformationForEmployee(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal EmpID As Long) As Single
        Dim dblSubjestWagesForEmp As Decimal = 0
        Dim conFlagToPassValue As Decimal = 0

        Dim db As New MyDatabaseContext(Utility.g_strConnectionString)
        ' Rows are only read, so change tracking is switched off.
        db.ObjectTrackingEnabled = False

        Try
            Dim query = From p In db.PR_PayInformation
                Join pt In db.PR_PayType On p.IdDescription Equals pt.IdDescription
                Where p.Main_CheckRegister.CheckDate >= datFirstDay And p.Main_CheckRegister.CheckDate <= datLastDay _
                        AndAlso p.Main_CheckRegister.CheckType.Equals(2) And p.PayType _
                        AndAlso p.Main_CheckRegister.IdEmployee = EmpID
                Select EmpIdentifier = p.Main_CheckRegister.IdEmployee, p.Main_CheckRegister.CheckDate, p.Id, p.IdDescription,
                        pt.Local, p.PayType, p.TaxMethod, p.TotalAmount, EmployeeLocal = p.Main_CheckRegister.PR_EmployeeInfo.Local

            Dim query3 = From p In db.PR_PayInformation
                         Join pt In db.PR_PreTaxDeduction On p.IdDescription Equals pt.IdDescription
                         Where p.Main_CheckRegister.CheckDate >= datFirstDay And p.Main_CheckRegister.CheckDate <= datLastDay _
                                 AndAlso p.Main_CheckRegister.CheckType.Equals(2) And p.PayType = False _
                                 AndAlso p.Main_CheckRegister.IdEmployee = EmpID
                         Select EmpIdentifier = p.Main_CheckRegister.IdEmployee, p.Main_CheckRegister.CheckDate, p.Id, p.IdDescription,
                                 pt.Local, p.PayType, p.TaxMethod, p.TotalAmount, EmployeeLocal = p.Main_CheckRegister.PR_EmployeeInfo.Local

            ' Declared Object so either grouped sequence fits; the loop reads its members
            ' late-bound.
            Dim query2 As Object

            ' Count runs a database query; an empty deduction set skips the Union.
            If query3.Count = 0 Then
                query2 = query.GroupBy(Function(f) f.EmpIdentifier)
            Else
                ' Union drops rows identical in every selected field.
                query2 = query.Union(query3).OrderBy(Function(g) g.CheckDate).GroupBy(Function(f) f.EmpIdentifier)
            End If


            For Each g In query2
                ' With the EmpID filter there is at most one group.
                dblSubjestWagesForEmp = 0
                For Each Row In g
                    If Row.PayType Then
                        If Row.EmployeeLocal AndAlso Row.Local Then
                            dblSubjestWagesForEmp += Row.TotalAmount
                        End If
                    Else
                        ' For example, a local employee's line with TaxMethod 2, Local False and
                        ' 50.00 adds 50.00.
                        If Row.TaxMethod = 2 Then
                            If Row.EmployeeLocal AndAlso Not Row.Local Then
                                dblSubjestWagesForEmp += Row.TotalAmount
                            End If
                        Else
                            If Row.EmployeeLocal AndAlso Row.Local Then
                                dblSubjestWagesForEmp += Row.TotalAmount
                            End If
                        End If
                    End If
                Next
                conFlagToPassValue += dblSubjestWagesForEmp
            Next

            ' Decimal to Single keeps about seven significant digits.
            GetLocalSubjestWagesInformationForEmployee = Convert.ToSingle(conFlagToPassValue)
        Catch ex As Exception
            ' A failure returns 0, the same value as an employee with no local wages.
            GetLocalSubjestWagesInformationForEmployee = 0
        End Try

    End Function
End Module
