' Builds a per-employee SUI wage listing in a C1FlexGrid for one state and one check-date range,
' and returns the grand total through a ByRef argument. It loads four lists up front through one
' LINQ to SQL context: eligible employees, pay lines, pre-tax deduction lines, and the distinct
' employees with checks in the range. It then walks those employee IDs and merges each employee's
' lines in memory. Qualifying amounts and hours are summed, and one grid row is written per
' employee whose sum is positive. Any exception is shown in a message box instead of being raised.
Imports System.Data.SqlServerCe
Imports WELSANOR
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Util
Imports System.Data.Linq
Imports System.Data.Linq.SqlClient
Imports System.Linq.Expressions
Imports System.Reflection
Imports Microsoft.VisualBasic.CompilerServices

Partial Module Module_WA

    Friend Sub Retrieve5208B_Infomation(ByRef fg As C1.Win.C1FlexGrid.C1FlexGrid,
                                        ByVal datFirstDay As Date, ByVal datLastDay As Date, ByRef dblTotalAmount As Decimal)
        ' The state code from GetStateCode is the value every pay and deduction line's SUICode
        ' must equal, both in the queries and again in the loops.
        Dim strState As String = GetStateCode(g_strState)

        '-- Clear flexGrid5208
        fg.Clear(ClearFlags.UserData)
        ' Leaves only the first row, so each data row is appended after it and addressed as
        ' Rows.Count - 1. The caller's total is reset here so that it only reflects rows written
        ' by this call.
        fg.Rows.Count = 1
        dblTotalAmount = 0.0

        Dim CCSDB As New MyDatabaseContext(g_strConnectionString)
        ' The context is only read from, so change tracking is switched off.
        CCSDB.ObjectTrackingEnabled = False
        Try
            Dim CurrentEmployeeID As Long
            Dim lsCheckRegID As List(Of Long?)

            ' This is the employee pool for output. Only employees flagged SUI, not of type 1099
            ' and with Class other than 1 can ever get a grid row.
            Dim lsEmloyeeInfo = (From ei As PR_EmployeeInfo In CCSDB.PR_EmployeeInfo
                                 Where ei.SUI AndAlso ei.EmpType <> PR_EmployeeType._1099 AndAlso ei.Class <> 1
                                 Select New With {
                                     .id = ei.Id,
                                     .EmployeeFName = ei.FName,
                                     .EmployeeLName = ei.LName,
                                     .EmployeeMInitial = ei.MInitial,
                                     .Temp = ei.SSN
                                 }).ToList()

            ' Selects pay lines (PayType true) on type-2 checks inside the inclusive date range
            ' for the state. Each line takes its SUI flag from the joined PR_PayType row.
            Dim lsPayInfo = (From p As PR_PayInformation In CCSDB.PR_PayInformation
                            Join pt As PR_PayType In CCSDB.PR_PayType
                            On p.IdDescription Equals pt.IdDescription
                            Where CDate(p.Main_CheckRegister.CheckDate) >= datFirstDay And CDate(p.Main_CheckRegister.CheckDate) <= datLastDay _
                                AndAlso p.Main_CheckRegister.CheckType.Equals(2) _
                                And p.SUICode = strState And p.PayType _
                                And p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                            Select New With {
                                .empID = p.Main_CheckRegister.IdEmployee,
                                .CheckDate = p.Main_CheckRegister.CheckDate,
                                .SUICode = p.SUICode,
                                .SUI = pt.SUI,
                                .PayType = p.PayType,
                                .RegHours = p.RegHours,
                                .OTHours = p.OTHours,
                                .DTHours = p.DTHours,
                                .TotalAmount = p.TotalAmount,
                                .TaxMethod = p.TaxMethod,
                                .EmployeeSUI = p.Main_CheckRegister.PR_EmployeeInfo.SUI
                            }).ToList()

            ' Selects the non-pay lines (PayType False) under the same filters, with SUI taken
            ' from the joined PR_PreTaxDeduction row. Both projections list the same fields in the
            ' same order, so their rows can be combined with Union below.
            Dim lsPreTaxInfo = (From p As PR_PayInformation In CCSDB.PR_PayInformation
                            Join pt As PR_PreTaxDeduction In CCSDB.PR_PreTaxDeduction
                            On p.IdDescription Equals pt.IdDescription
                            Where CDate(p.Main_CheckRegister.CheckDate) >= datFirstDay And CDate(p.Main_CheckRegister.CheckDate) <= datLastDay _
                                AndAlso p.Main_CheckRegister.CheckType.Equals(2) _
                                And p.SUICode = strState And p.PayType = False _
                                And p.Main_CheckRegister.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099
                            Select New With {
                                .empID = p.Main_CheckRegister.IdEmployee,
                                .CheckDate = p.Main_CheckRegister.CheckDate,
                                .SUICode = p.SUICode,
                                .SUI = pt.SUI,
                                .PayType = p.PayType,
                                .RegHours = p.RegHours,
                                .OTHours = p.OTHours,
                                .DTHours = p.DTHours,
                                .TotalAmount = p.TotalAmount,
                                .TaxMethod = p.TaxMethod,
                                .EmployeeSUI = p.Main_CheckRegister.PR_EmployeeInfo.SUI
                            }).ToList()

            '-GET ALL card number
            lsCheckRegID = (From p As Main_CheckRegister In CCSDB.Main_CheckRegister
                           Where CDate(p.CheckDate) >= datFirstDay And CDate(p.CheckDate) <= datLastDay _
                               AndAlso p.CheckType.Equals(2) AndAlso p.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099 AndAlso p.PR_EmployeeInfo.Class <> 1
                           Select p.IdEmployee).Distinct().ToList()

            ' These accumulators are reset per employee inside the loop. Only dblTotalAmount
            ' carries across employees.
            Dim intTotalWorkingMinutes As Integer = 0
            Dim decAmount As Decimal = 0.0
            Dim decHours As Decimal = 0.00
            Dim strIdEmpCard As String = String.Empty
            Dim objEncrypt As New WELSANOR.MainSecurityManager
            Dim lsEmployeeCard As Object = Nothing
            Dim lsNotHaveTimeInfo As Object
            Dim lsAddTime As Object = Nothing
            For intCard As Integer = 0 To lsCheckRegID.Count - 1
                ' Value requires a non-null IdEmployee. A null throws and is reported by the Catch
                ' block, ending the listing early.
                CurrentEmployeeID = lsCheckRegID(intCard).Value
                ' An ID from the check register that fails the SUI flag filter on employees yields
                ' an empty list, so no row is written for it.
                lsEmployeeCard = lsEmloyeeInfo.Where(Function(emp) emp.id = CurrentEmployeeID).ToList()
                ' Each matching employee record produces its own grid row. The loop relies on late
                ' binding because lsEmployeeCard is declared As Object.
                For intEmp As Object = 0 To lsEmployeeCard.Count - 1
                    strIdEmpCard = lsEmployeeCard.Item(intEmp).Temp & ""
                    decAmount = 0.0
                    intTotalWorkingMinutes = 0
                    ' With no deduction lines, only this employee's state pay lines are examined.
                    If lsPreTaxInfo.Count = 0 Then
                        lsNotHaveTimeInfo = lsPayInfo.Where(Function(t) t.empID.Equals(CurrentEmployeeID) AndAlso t.SUICode.Equals(strState)).ToList()
                    Else
                        ' The deduction list is not filtered by employee, so the Union result is
                        ' filtered by employee and state again after being ordered by check date.
                        lsNotHaveTimeInfo = lsPayInfo.Where(Function(t) t.empID.Equals(CurrentEmployeeID) AndAlso t.SUICode.Equals(strState)) _
                            .Union(lsPreTaxInfo).OrderBy(Function(item3) item3.CheckDate) _
                            .Where(Function(item1) item1.empID.Equals(CurrentEmployeeID) AndAlso item1.SUICode.Equals(strState)).ToList()
                    End If

                    ' Only lines in the requested state contribute to the sums.
                    For intTime As Object = 0 To lsNotHaveTimeInfo.Count - 1
                        If lsNotHaveTimeInfo.Item(intTime).SUICode = strState Then
                            ' Pay lines add both amount and hours when the joined pay type's SUI
                            ' flag is set.
                            If lsNotHaveTimeInfo.Item(intTime).PayType Then
                                If lsNotHaveTimeInfo.Item(intTime).SUICode = strState AndAlso lsNotHaveTimeInfo.Item(intEmp).EmployeeSUI _
                                        AndAlso lsNotHaveTimeInfo.Item(intTime).SUI Then
                                    decAmount = decAmount + lsNotHaveTimeInfo.Item(intTime).TotalAmount
                                    intTotalWorkingMinutes = intTotalWorkingMinutes + (lsNotHaveTimeInfo.Item(intTime).RegHours + lsNotHaveTimeInfo.Item(intTime).OTHours + lsNotHaveTimeInfo.Item(intTime).DTHours)
                                End If
                            Else
                                ' For a deduction line with TaxMethod 2, the amount is added when
                                ' the deduction's SUI flag is False. For any other TaxMethod it is
                                ' added when the flag is True. Deduction lines never add hours.
                                If lsNotHaveTimeInfo.Item(intTime).TaxMethod = 2 Then
                                    If lsNotHaveTimeInfo.Item(intTime).SUICode = strState AndAlso lsNotHaveTimeInfo.Item(intEmp).EmployeeSUI _
                                            AndAlso Not lsNotHaveTimeInfo.Item(intTime).SUI Then
                                        decAmount = decAmount + lsNotHaveTimeInfo.Item(intTime).TotalAmount
                                    End If
                                Else
                                    If lsNotHaveTimeInfo.Item(intTime).SUICode = strState AndAlso lsNotHaveTimeInfo.Item(intEmp).EmployeeSUI _
                                            AndAlso lsNotHaveTimeInfo.Item(intTime).SUI Then
                                        decAmount = decAmount + lsNotHaveTimeInfo.Item(intTime).TotalAmount
                                    End If
                                End If
                            End If
                        End If
                    Next

                    ' Employees whose qualifying sum is zero or negative are left out of the grid
                    ' and out of the total.
                    If decAmount > 0 Then
                        fg.Rows.Add()
                        If strIdEmpCard.Length > 0 Then
                            ' The stored SSN value is passed through StringDecrypt before display.
                            ' An empty value leaves column 1 blank.
                            fg(fg.Rows.Count - 1, 1) = objEncrypt.StringDecrypt(strIdEmpCard, g_MSGText)
                        End If
                        fg(fg.Rows.Count - 1, 2) = lsEmployeeCard.Item(intEmp).EmployeeLName & ""
                        fg(fg.Rows.Count - 1, 3) = lsEmployeeCard.Item(intEmp).EmployeeFName & ""
                        fg(fg.Rows.Count - 1, 4) = lsEmployeeCard.Item(intEmp).EmployeeMInitial & ""
                        ' The summed hour fields are divided by 60 here.
                        decHours = intTotalWorkingMinutes / 60
                        ' Rounds up to a whole number: a sum of 125 gives 2.083, which shows as 3,
                        ' while 120 gives exactly 2.
                        fg(fg.Rows.Count - 1, 5) = IIf(decHours > Int(decHours), Int(decHours) + 1, Int(decHours))
                        ' Column 6 shows the amount with two decimals. The unformatted decimal is
                        ' what is added to the caller's total.
                        fg(fg.Rows.Count - 1, 6) = FormatNumber(decAmount, 2)
                        dblTotalAmount = dblTotalAmount + decAmount
                    End If
                Next
            Next
        Catch ex As Exception
            ' Rows and total already produced before the exception stay in the grid and in
            ' dblTotalAmount.
            Call AMEMessageBoxShow(0, ex.Message)
        End Try
    End Sub

End Module
