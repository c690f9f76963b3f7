''' <summary>
''' Builds a per-employee quarterly report of state unemployment wages for the current state into a
''' C1FlexGrid and returns the grand total. The code loads employee details, pay-type rows, pre-tax
''' deduction rows and the IDs of employees with checks into memory, each with one database query.
''' It then groups the rows by employee in memory and applies rules for counting each row. Each
''' employee with a positive sum becomes one grid row. The grid must already have columns 1 to 4,
''' and the caller reads the total through the ByRef decTotalAmount.
''' </summary>
Module Module_NH
    Friend Sub Retrieve_NHES_Infomation(ByRef fg1 As C1.Win.C1FlexGrid.C1FlexGrid, datQuarterFirstDay As Date, datQuarterLastDay As Date, ByRef decTotalAmount As Decimal)
        Dim strStateCode As String = GetStateCode(g_strState)

        ' Clearing user data and setting the row count to zero starts the grid empty, so every row
        ' after this point is a report row and the code can always write to the last row.
        fg1.Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)
        fg1.Rows.Count = 0
        Dim _dbDataContext As New MyDatabaseContext(g_strConnectionString)
        ' The queries only read data, so change tracking is turned off.
        _dbDataContext.ObjectTrackingEnabled = False
        Dim qry_Employees, qry_Emps_PayInfo, qry As Object
        qry_Employees = Nothing
        qry = Nothing

        ' The total is reset before the Try block. If an exception occurs partway, it holds only
        ' the amounts already written to the grid.
        decTotalAmount = 0
        Try
            Dim lngEmpID As Long

            ' The list includes only employees flagged for SUI who are not 1099 workers. The SSN
            ' comes back still encrypted under the name Temp and is decrypted only when a grid row
            ' is written.
            Dim qry_EmpInfo = From emp In _dbDataContext.PR_EmployeeInfo _
                              Where emp.SUI AndAlso emp.EmpType <> PR_EmployeeType._1099 _
                              Select id = emp.Id, _
                                     EmployeeFName = emp.FName, _
                                     EmployeeMInitial = emp.MInitial, _
                                     EmployeeLName = emp.LName, _
                                     Temp = emp.SSN
            ' Calling ToList here and on the other queries runs each one once, so the lookups
            ' inside the loops filter lists in memory rather than querying the database again.
            Dim lst_EmpInfo = qry_EmpInfo.ToList()

            ' These are earning rows (PayType True) on checks of type 2 in the quarter whose
            ' SUICode matches the state.
            Dim qry_PayInfo_Employees = From p In _dbDataContext.PR_PayInformation _
                                     Join pt In _dbDataContext.PR_PayType On p.IdDescription Equals pt.IdDescription _
                                     Where p.Main_CheckRegister.CheckDate >= datQuarterFirstDay _
                                     And p.Main_CheckRegister.CheckDate <= datQuarterLastDay _
                                     AndAlso p.Main_CheckRegister.CheckType.Equals(2) _
                                     And p.SUICode = strStateCode And p.PayType _
                                     And p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099 _
                                    Select empID = p.Main_CheckRegister.IdEmployee, _
                                            p.Main_CheckRegister.CheckDate, _
                                            p.PostID, _
                                            p.SUICode, _
                                            pt.SUI, _
                                            p.PayType, _
                                            p.TaxMethod, _
                                            p.TotalAmount, _
                                            EmployeeSUI = p.Main_CheckRegister.PR_EmployeeInfo.SUI
            Dim lst_Pay_Employees = qry_PayInfo_Employees.ToList()

            ' These are deduction rows (PayType False) whose SUI or other-state code matches. Both
            ' queries project the same shape, so their results can be combined later.
            Dim qry_PreTDed_Employees = From p In _dbDataContext.PR_PayInformation _
                                     Join pt In _dbDataContext.PR_PreTaxDeduction On p.IdDescription Equals pt.IdDescription _
                                     Where p.Main_CheckRegister.CheckDate >= datQuarterFirstDay _
                                     And p.Main_CheckRegister.CheckDate <= datQuarterLastDay _
                                     AndAlso p.Main_CheckRegister.CheckType.Equals(2) _
                                     And (p.SUICode = strStateCode Or p.StateOtherCode = strStateCode) _
                                     And p.PayType = False _
                                     And p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099 _
                                    Select empID = p.Main_CheckRegister.IdEmployee, _
                                            p.Main_CheckRegister.CheckDate, _
                                            p.PostID, _
                                            p.SUICode, _
                                            pt.SUI, _
                                            p.PayType, _
                                            p.TaxMethod, _
                                            p.TotalAmount, _
                                            EmployeeSUI = p.Main_CheckRegister.PR_EmployeeInfo.SUI
            Dim lst_Pre_Employees = qry_PreTDed_Employees.ToList()

            ' Each employee with at least one qualifying check in the quarter appears once here.
            ' An ID with no match in lst_EmpInfo, for example an employee not flagged for SUI,
            ' produces no grid row.
            Dim qry_Emp_Ids = From Main_CheckRegister In _dbDataContext.Main_CheckRegister _
                              Where Main_CheckRegister.CheckDate >= datQuarterFirstDay _
                              And Main_CheckRegister.CheckDate <= datQuarterLastDay _
                              AndAlso Main_CheckRegister.CheckType.Equals(2) _
                              And Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099 _
                             Select Main_CheckRegister.IdEmployee Distinct
            Dim lst_EmpIDs As List(Of Long?) = qry_Emp_Ids.ToList()

            Dim decCompEmp_Amount As Decimal = 0
            Dim strEmpFName As String = String.Empty
            Dim strEmpMInitial As String = String.Empty
            Dim strEmpLName As String = String.Empty
            Dim strEmpSSN As String = String.Empty
            Dim MyCryptography As New WELSANOR.MainSecurityManager

            For iEmp As Integer = 0 To lst_EmpIDs.Count - 1
                lngEmpID = lst_EmpIDs(iEmp)
                Dim qry_Emp_PayInfo_LID = From empInfo In lst_EmpInfo Where empInfo.id.Equals(lngEmpID)
                qry_Employees = qry_Emp_PayInfo_LID.ToList()
                ' Normally one employee record matches. If two records shared an ID, each would
                ' produce its own grid row with the same pay sum.
                For I = 0 To qry_Employees.Count - 1
                    strEmpFName = qry_Employees(I).EmployeeFName & ""
                    strEmpMInitial = qry_Employees(I).EmployeeMInitial & ""
                    strEmpLName = qry_Employees(I).EmployeeLName & ""
                    strEmpSSN = qry_Employees(I).Temp & ""
                    decCompEmp_Amount = 0
                    Dim lngID As Long = lst_EmpIDs(iEmp)

                    If lst_Pre_Employees.Count = 0 Then
                        ' With no deduction rows in the quarter, only this employee's earning rows
                        ' are summed.
                        qry_Emps_PayInfo = (From pay In lst_Pay_Employees Where pay.empID.Equals(lngEmpID)).ToList()
                    Else
                        ' Both queries select the same fields in the same order, which lets Concat
                        ' combine them. The combined list is then cut down to this employee.
                        qry_Emps_PayInfo = (From pay In (From payEmp In lst_Pay_Employees Where payEmp.empID.Equals(lngEmpID)).Concat(lst_Pre_Employees) _
                                            Order By pay.CheckDate _
                                            Where pay.empID.Equals(lngID)).ToList()
                    End If
                    ' Only rows whose SUICode is the state's code count, so deduction rows that
                    ' matched only through StateOtherCode are ignored here. Earnings count when
                    ' both the employee and the pay type are SUI-flagged.
                    For j = 0 To qry_Emps_PayInfo.Count - 1
                        If qry_Emps_PayInfo(j).SUICode = strStateCode Then
                            If qry_Emps_PayInfo(j).PayType Then
                                If qry_Emps_PayInfo(j).SUICode = strStateCode AndAlso qry_Emps_PayInfo(j).EmployeeSUI AndAlso qry_Emps_PayInfo(j).SUI Then
                                    decCompEmp_Amount = decCompEmp_Amount + qry_Emps_PayInfo(j).TotalAmount
                                End If
                            Else
                                ' For a deduction with TaxMethod 2, the row counts only when the
                                ' deduction is not SUI-flagged; otherwise it counts only when it
                                ' is. For example, wages of 5000 plus a TaxMethod 2 non-SUI
                                ' deduction of 200 give a sum of 5200.
                                If qry_Emps_PayInfo(j).TaxMethod = 2 Then
                                    If qry_Emps_PayInfo(j).SUICode = strStateCode AndAlso qry_Emps_PayInfo(j).EmployeeSUI AndAlso Not qry_Emps_PayInfo(j).SUI Then
                                        decCompEmp_Amount = decCompEmp_Amount + qry_Emps_PayInfo(j).TotalAmount
                                    End If
                                Else
                                    If qry_Emps_PayInfo(j).SUICode = strStateCode AndAlso qry_Emps_PayInfo(j).EmployeeSUI AndAlso qry_Emps_PayInfo(j).SUI Then
                                        decCompEmp_Amount = decCompEmp_Amount + qry_Emps_PayInfo(j).TotalAmount
                                    End If
                                End If
                            End If
                        End If
                    Next

                    ' Zero or negative sums add no grid row and nothing to the total, so the total
                    ' always equals the sum of column 4.
                    If decCompEmp_Amount > 0 Then
                        fg1.Rows.Add()
                        If strEmpSSN.Length > 0 Then
                            ' When the stored SSN is empty, column 1 stays blank and nothing is
                            ' decrypted.
                            fg1.Item(fg1.Rows.Count - 1, 1) = MyCryptography.StringDecrypt(strEmpSSN, g_MSGText)
                        End If
                        fg1.Item(fg1.Rows.Count - 1, 2) = strEmpLName
                        ' Column 3 gets only the first letter of the first name. Mid returns an
                        ' empty string when the name is empty.
                        fg1.Item(fg1.Rows.Count - 1, 3) = Mid(strEmpFName, 1, 1)
                        fg1.Item(fg1.Rows.Count - 1, 4) = decCompEmp_Amount
                        decTotalAmount = decTotalAmount + decCompEmp_Amount
                    End If
                Next
            Next
        Catch ex As Exception
            ' On an error the message is shown and the method returns normally, leaving the rows
            ' already written in the grid.
            AMEMessageBoxShow(0, ex.Message)

        Finally
            ' The context is disposed whether the queries succeed or fail.
            _dbDataContext.Dispose()
        End Try
    End Sub
End Module
