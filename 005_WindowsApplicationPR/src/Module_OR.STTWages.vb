' Computes a total of subject wages for the current state from check-type 2 checks dated within an
' inclusive range, using earnings lines and pre-tax deduction lines. The database is queried once
' into four in-memory lists: eligible employees, earnings lines, pre-tax lines and the distinct
' employee IDs that have checks. Each employee's lines are then filtered by state and SDI flags
' and summed. Only positive per-employee sums are added, and any exception makes the result zero.
Imports WELSANOR
Imports System.Data.Linq
Partial Module Module_OR
    Friend Function GetSubjectWagesForSTT(ByVal datFirstDay As Date, ByVal datLastDay As Date) As Decimal
        Dim dcTotalEmployeeWage As Decimal = 0
        Dim strState As String = GetStateCode(g_strState)
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' The results are only read, so change tracking is switched off.
        db.ObjectTrackingEnabled = False
        Dim itemCheck As Object = Nothing

        Try
            ' Only employees flagged SDI are kept here, so an employee without that flag matches
            ' nothing below and contributes nothing.
            Dim listEmpInfo = (From e In db.PR_EmployeeInfo
                              Where e.SDI AndAlso e.EmpType <> 1 Select New With {.id = e.Id, .EmployeeFName = e.FName, .EmployeeLName = e.LName, .Temp = e.SSN}).ToList
            ' Earnings lines must carry the state code in StateOtherCode and have PayType true.
            Dim listEmpPay = (From p In db.PR_PayInformation Join pt In db.PR_PayType On p.IdDescription Equals pt.IdDescription
                          Where p.Main_CheckRegister.CheckDate >= datFirstDay And p.Main_CheckRegister.CheckDate <= datLastDay AndAlso
                          p.Main_CheckRegister.CheckType.Equals(2) And p.StateOtherCode = strState And p.PayType And p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> 1 Select New With {.empID = p.Main_CheckRegister.IdEmployee, .CheckDate = p.Main_CheckRegister.CheckDate, .PostID = p.PostID, .StateOtherCode = p.StateOtherCode, .SDI = pt.SDI, .PayType = p.PayType, .TaxMethod = p.TaxMethod, .TotalAmount = p.TotalAmount, .EmployeeSDI = p.Main_CheckRegister.PR_EmployeeInfo.SDI}).ToList
            ' Pre-tax lines match on either StateCode or StateOtherCode, but the loop below keeps
            ' only those whose StateOtherCode equals the state.
            Dim listPreTax = (From p In db.PR_PayInformation Join pt In db.PR_PreTaxDeduction On p.IdDescription Equals pt.IdDescription
                             Where p.Main_CheckRegister.CheckDate >= datFirstDay And p.Main_CheckRegister.CheckDate <= datLastDay AndAlso
                             p.Main_CheckRegister.CheckType.Equals(2) And
                              (p.StateCode = strState Or p.StateOtherCode = strState) And p.PayType = False And
                             p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> 1 Select New With {.empID = p.Main_CheckRegister.IdEmployee, .CheckDate = p.Main_CheckRegister.CheckDate, .PostID = p.PostID, .StateOtherCode = p.StateOtherCode, .SDI = pt.SDI, .PayType = p.PayType, .TaxMethod = p.TaxMethod, .TotalAmount = p.TotalAmount, .EmployeeSDI = p.Main_CheckRegister.PR_EmployeeInfo.SDI}).ToList
            ' IdEmployee is nullable here, hence the Value reads below.
            Dim listCheck = (From p In db.Main_CheckRegister
                       Where p.CheckDate >= datFirstDay And p.CheckDate <= datLastDay AndAlso
                       p.CheckType.Equals(2) And p.PR_EmployeeInfo.EmpType <> 1).Select(Function(c) c.IdEmployee).Distinct().ToList()

            Dim intEmployeeWage As Decimal = 0
            Dim strPostID As String = String.Empty
            Dim strStateCode As String = String.Empty

            Dim strStateOtherCode As String = String.Empty
            Dim lngIdEmployee As Long

            For c = 0 To listCheck.Count - 1 Step +1
                lngIdEmployee = listCheck.Item(c).Value
                ' At most the employees left in listEmpInfo match, so this is empty for non-SDI
                ' employees and the inner loop is skipped.
                itemCheck = (From e In listEmpInfo Where e.id = lngIdEmployee).ToList()
                For iCount = 0 To itemCheck.Count - 1 Step +1
                    strPostID = itemCheck.Item(iCount).Temp & ""
                    strStateCode = itemCheck.Item(iCount).EmployeeFName & ""
                    strStateOtherCode = itemCheck.Item(iCount).EmployeeLName & ""
                    intEmployeeWage = 0
                    Dim lngEmployeeId = listCheck.Item(c).Value
                    Dim list As Object
                    ' With no pre-tax lines, the union step is skipped and only this employee's
                    ' earnings lines are used.
                    If listPreTax.Count = 0 Then
                        list = (From list_Pay In listEmpPay Where list_Pay.empID = lngEmployeeId).ToList()
                    Else
                        ' listPreTax holds every employee's lines, so the trailing empID filter is
                        ' what restricts the merged, date-ordered list to this employee.
                        list = (From list_Pay In (From lp In listEmpPay Where lp.empID = lngEmployeeId).Union(listPreTax) Order By list_Pay.CheckDate Where list_Pay.empID = lngEmployeeId).ToList()
                    End If

                    For k = 0 To list.Count - 1 Step +1
                        If list.Item(k).StateOtherCode = strState Then
                            ' Earnings count only when both the employee and the pay type are
                            ' flagged SDI.
                            If list.Item(k).PayType Then
                                If list.Item(k).StateOtherCode = strState AndAlso list.Item(k).EmployeeSDI AndAlso list.Item(k).SDI Then
                                    intEmployeeWage += list.Item(k).TotalAmount
                                End If
                            Else
                                ' For a deduction with TaxMethod 2, the line counts only when its
                                ' SDI flag is false; other deductions count only when it is true.
                                If list.Item(k).TaxMethod = 2 Then
                                    If list.Item(k).StateOtherCode = strState AndAlso list.Item(k).EmployeeSDI AndAlso Not list.Item(k).SDI Then
                                        intEmployeeWage += list.Item(k).TotalAmount
                                    End If
                                Else
                                    If list.Item(k).StateOtherCode = strState AndAlso list.Item(k).EmployeeSDI AndAlso list.Item(k).SDI Then
                                        intEmployeeWage += list.Item(k).TotalAmount
                                    End If
                                End If
                            End If
                        End If

                    Next
                    ' Negative per-employee sums are dropped: employees netting 500 and -20 give a
                    ' total of 500, not 480.
                    If intEmployeeWage > 0 Then
                        dcTotalEmployeeWage += intEmployeeWage
                    End If
                Next
            Next
            Return dcTotalEmployeeWage
        Catch ex As Exception
            ' A failure returns the same zero as a period with no wages.
            Return 0
        End Try

    End Function
End Module
