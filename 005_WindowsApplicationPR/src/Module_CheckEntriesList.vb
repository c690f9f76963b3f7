Imports System.Data.SqlServerCe
Imports C1.Win

Module Module_CheckEntriesList

    ''' <summary>
    ''' get Entries for Fls report: the payroll checks (wage checks, not void) of the dates, read
    ''' from the company's check register, one grid row each: 1 the check's Id (what change, delete
    ''' and void act on), 2 the employee's name, 3 the check number, 4 the employee ID, 5 "ATF" for
    ''' a check entered after the fact, 6 the gross pay, 7 the net pay. A check is listed when one
    ''' of its pay lines is of the state (and, when chosen, of the pay type and of the department:
    ''' 0 or 1 means any), and its employee is the one chosen, or else of the kind chosen.
    ''' </summary>
    Friend Sub GetPayrollEntries(ByRef fg As C1FlexGrid.C1FlexGrid, datFirstDay As Date, datLastDay As Date,
                        strEmployeeID As String, strState As String, lnDepartment As Long, lnTypeOfPay As Long,
                        strTypeOfEmployee As String)

        ' Only user data is cleared and one row is kept, so the fixed header row stays and each
        ' new row is added below it.
        fg.Clear(C1FlexGrid.ClearFlags.UserData)
        fg.Rows.Count = 1

        Dim datPayDate As Date = datLastDay.Date.AddDays(1)
        ' The list position of the employee kind is PR_EmployeeInfo.EmpType; none chosen gives -1.
        Dim intEmpType As Integer = CType(listEmploeeType, List(Of String)).IndexOf(strTypeOfEmployee)
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
                Dim checks = (From c In db.Main_CheckRegister
                              Where c.CheckDate >= datFirstDay.Date And c.CheckDate < datPayDate And c.CheckType = CheckTypeEnum.Wages
                              Order By c.CheckDate, c.CheckNumber
                              Select c).ToList
                For Each c In checks
                    If c.CheckVoid.GetValueOrDefault OrElse c.PR_EmployeeInfo Is Nothing Then Continue For
                    If strEmployeeID.Length > 0 Then
                        If c.PR_EmployeeInfo.EmpID <> strEmployeeID Then Continue For
                    ElseIf intEmpType >= 0 AndAlso c.PR_EmployeeInfo.EmpType.GetValueOrDefault <> intEmpType Then
                        Continue For
                    End If
                    If Not c.PR_PayInformation.Any(Function(l) IsSameState(l.StateCode, strState) AndAlso (lnTypeOfPay = 0 OrElse l.IdDescription = lnTypeOfPay) AndAlso
                                                   (lnDepartment <= 1 OrElse l.DeptID = lnDepartment)) Then Continue For
                    fg.Rows.Add()
                    fg.Item(fg.Rows.Count - 1, 1) = c.Id
                    fg.Item(fg.Rows.Count - 1, 2) = c.PR_EmployeeInfo.LName & ", " & c.PR_EmployeeInfo.FName
                    fg.Item(fg.Rows.Count - 1, 3) = c.CheckNumber & ""
                    fg.Item(fg.Rows.Count - 1, 4) = c.PR_EmployeeInfo.EmpID
                    fg.Item(fg.Rows.Count - 1, 5) = If(c.PrEntryMethod.GetValueOrDefault = PR_TypeEntries._ATF, "ATF", "")
                    fg.Item(fg.Rows.Count - 1, 6) = c.PR_PayInformation.Where(Function(l) l.PayType.GetValueOrDefault).Sum(Function(l) l.TotalAmount.GetValueOrDefault)
                    fg.Item(fg.Rows.Count - 1, 7) = c.CheckTotalAmount.GetValueOrDefault
                Next
            End Using
        Catch e As Exception
            ' On an error the message is shown and the rows added so far stay in the grid.
            MsgBox(e.Message)
        End Try
    End Sub
    ''' <summary>
    ''' get payroll entries for Check Entries List
    ''' </summary>
    Friend Sub GetAllPayrollEntriesWithTaxes(ByRef fg As C1FlexGrid.C1FlexGrid, datFirstDay As Date, datLastDay As Date, lnCheckingAccount As Long)

        fg.Clear(C1FlexGrid.ClearFlags.UserData)
        fg.Rows.Count = 1

        ' The checks of the dates from the chosen account, as the check register report (73) draws them.
        PrintCheckRegisterReport(Nothing, datFirstDay.ToShortDateString & "|" & datLastDay.ToShortDateString, fg, lnCheckingAccount)
    End Sub
End Module
