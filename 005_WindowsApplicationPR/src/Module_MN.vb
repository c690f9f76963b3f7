' Builds a quarterly Minnesota-style wage list in a C1FlexGrid by reading pay data through a
' read-only database context. It finds every employee with a type-2 check in the quarter and keeps
' those who appear in the SUI, non-1099 employee list. For each kept employee it merges their
' earning rows with pre-tax deduction rows. It sums the amounts and hours that belong to the
' selected state. Employees with a positive total get one grid row holding the decrypted SSN,
' name, wage and hours divided by 60.
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlServerCe

Module Module_MN
    Friend Sub Retrieve_MN_QuarterlyWageInfomation(ByRef fg As C1FlexGrid, datQuarterFirstDay As Date, datQuarterLastDay As Date)
        Dim strState As String = GetStateCode(g_strState)
        Dim dbMN As MyDatabaseContext
        Dim strYear As String
        Dim strQuarter As String
        strYear = g_Year
        strQuarter = g_Quarter

        ' Clearing the user data and cutting the grid to one row leaves only the header, so
        ' repeated calls never append to an earlier result.
        fg.Clear(ClearFlags.UserData)
        fg.Rows.Count = 1

        dbMN = New MyDatabaseContext(g_strConnectionString)
        ' Tracking is turned off because the rows are only read, never saved back.
        dbMN.ObjectTrackingEnabled = False

        Try
            Dim lngEmployeeID As Long

            'get list of EIN employees
            Dim arrEmpInfo = (From EIN In dbMN.PR_EmployeeInfo
                              Where EIN.SUI AndAlso EIN.EmpType <> PR_EmployeeType._1099
                              Select New With {.id = EIN.Id, .EmployeeFName = EIN.FName, .EmployeeLName = EIN.LName, .EmployeeMInitial = EIN.MInitial, .Temp = EIN.SSN}).ToList

            'get gross pay and taxable wage info 
            Dim arrPayEarning = (From p In dbMN.PR_PayInformation
                                 Join pt In dbMN.PR_PayType On p.IdDescription Equals pt.IdDescription
                                 Where p.Main_CheckRegister.CheckDate >= datQuarterFirstDay And
                                 p.Main_CheckRegister.CheckDate <= datQuarterLastDay AndAlso
                                 p.Main_CheckRegister.CheckType.Equals(2) And
                                 p.SUICode = strState And p.PayType And p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                                 Select New With {.empID = p.Main_CheckRegister.IdEmployee, p.Main_CheckRegister.CheckDate, p.PostID, p.SUICode, pt.SUI, p.PayType, p.TaxMethod, p.TotalAmount, p.RegHours, p.OTHours _
                                                  , .EmployeeSUI = p.Main_CheckRegister.PR_EmployeeInfo.SUI
                                                 }).ToList

            ''get gross pay and taxable wage info 
            Dim arrPayDeduction = (From p In dbMN.PR_PayInformation
                                   Join pt In dbMN.PR_PreTaxDeduction On p.IdDescription Equals pt.IdDescription
                                   Where p.Main_CheckRegister.CheckDate >= datQuarterFirstDay And
                                   p.Main_CheckRegister.CheckDate <= datQuarterLastDay AndAlso
                                   p.Main_CheckRegister.CheckType.Equals(2) And
                                   (p.SUICode = strState Or p.StateOtherCode = strState) And p.PayType = False And p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                                   Select New With {.empID = p.Main_CheckRegister.IdEmployee, p.Main_CheckRegister.CheckDate, p.PostID, p.SUICode, pt.SUI, p.PayType, p.TaxMethod, p.TotalAmount, p.RegHours, p.OTHours _
                                                    , .EmployeeSUI = p.Main_CheckRegister.PR_EmployeeInfo.SUI
                                                   }).ToList

            'get contribution hour
            Dim arrPayLaborHour = (From p In dbMN.Main_CheckRegister
                                   Where p.CheckDate >= datQuarterFirstDay And
                                   p.CheckDate <= datQuarterLastDay AndAlso
                                   p.CheckType.Equals(2) And
                                   p.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                                   Select p.IdEmployee).Distinct.ToList

            ' These totals are declared outside the loops; sngWorkingMinutes is reset per
            ' employee, not per matched employee-info row.
            Dim decContributionWage As Decimal = 0
            Dim sngWorkingMinutes As Single = 0
            Dim lngEmpID As Long = 0
            Dim strSSN As String = String.Empty
            Dim strEmpName As String = String.Empty
            Dim objMainSecurityManager As New WELSANOR.MainSecurityManager
            Dim arrMiscEarning As Object = Nothing
            Dim arrMiscDeduction As Object = Nothing

            ' Each distinct employee with a quarterly check is looked up in arrEmpInfo; ids
            ' missing from it, such as non-SUI employees, yield no inner iterations and no grid
            ' row.
            For i = 0 To arrPayLaborHour.Count - 1
                lngEmployeeID = arrPayLaborHour(i)
                sngWorkingMinutes = 0
                arrMiscEarning = (From lo In arrEmpInfo Where lo.id.Equals(lngEmployeeID)).ToList

                For j = 0 To arrMiscEarning.Count - 1
                    Dim lngPayEmpID As Long
                    Dim arrPayHour As Object

                    strEmpName = arrMiscEarning(j).EmployeeFName & " " & arrMiscEarning(j).EmployeeMInitial & " " & arrMiscEarning(j).EmployeeLName
                    strSSN = arrMiscEarning(j).Temp & ""

                    decContributionWage = 0
                    lngPayEmpID = arrPayLaborHour(i)

                    ' With no deductions the employee's earnings are used directly. Otherwise the
                    ' employee's earnings are unioned with every deduction row and sorted by check
                    ' date. The Where then drops other employees' deductions; for example,
                    ' earnings of employee 7 plus deductions of employees 7 and 9 leave only
                    ' employee 7's rows.
                    Select Case arrPayDeduction.Count
                        Case 0
                            arrPayHour = (From c In arrPayEarning Where c.empID.Equals(lngEmployeeID)).ToList
                        Case Else
                            arrPayHour = (From c In arrPayEarning.Where(Function(d) d.empID.Equals(lngEmployeeID)).Union(arrPayDeduction)
                                          Order By c.CheckDate
                                          Where c.empID.Equals(lngPayEmpID)).ToList
                    End Select

                    lngEmpID = 0

                    For h = 0 To arrPayHour.Count - 1
                        ' Rows that matched only on StateOtherCode fail this test, so such
                        ' deductions never count.
                        If arrPayHour(h).SUICode = strState Then
                            ' When the employee is flagged SUI, a row's amount counts only if its
                            ' pay or deduction type is also SUI, but its regular and overtime
                            ' hours always count.
                            If arrPayHour(h).EmployeeSUI Then
                                If arrPayHour(h).SUICode = strState AndAlso arrPayHour(h).SUI AndAlso arrPayHour(h).EmployeeSUI Then
                                    decContributionWage = decContributionWage + arrPayHour(h).TotalAmount
                                End If
                                sngWorkingMinutes = sngWorkingMinutes + (arrPayHour(h).RegHours + arrPayHour(h).OTHours)
                            Else
                                If arrPayHour(h).PayType = 2 Then
                                    If arrPayHour(h).SUICode = strState AndAlso arrPayHour(h).SUI AndAlso Not arrPayHour(h).EmployeeSUI Then
                                        decContributionWage = decContributionWage + arrPayHour(h).TotalAmount
                                    End If
                                Else
                                    If arrPayHour(h).SUICode = strState AndAlso arrPayHour(h).SUI AndAlso arrPayHour(h).EmployeeSUI Then
                                        decContributionWage = decContributionWage + arrPayHour(h).TotalAmount
                                    End If
                                End If
                            End If
                        End If
                    Next

                    ' Employees whose total is zero or negative are not listed.
                    If decContributionWage > 0 Then
                        fg.Rows.Add()
                        ' The SSN is stored encrypted and is decrypted with g_MSGText; an empty
                        ' SSN leaves column 1 blank.
                        If strSSN.Length > 0 Then fg(fg.Rows.Count - 1, 1) = objMainSecurityManager.StringDecrypt(strSSN, g_MSGText)
                        fg(fg.Rows.Count - 1, 2) = strEmpName
                        fg(fg.Rows.Count - 1, 3) = FormatNumber(decContributionWage, 2)
                        ' Integer division drops the remainder, so an accumulated 150 gives 2 in
                        ' column 4.
                        fg(fg.Rows.Count - 1, 4) = sngWorkingMinutes \ 60
                    End If
                Next

            Next

        Catch ex As Exception
            ' Any failure shows its message and ends the loop, leaving the rows already added in
            ' the grid.
            MsgBox(ex.Message)
        End Try
    End Sub
End Module
