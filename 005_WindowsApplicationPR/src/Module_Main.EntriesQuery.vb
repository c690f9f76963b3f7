' Builds, without running, a LINQ to SQL query over the check register for the grid of the form
' named by the caller, and hands it back through a ByRef Object because the rows are anonymous
' types. The form picks the set of filters and columns: the check register form gets employee
' checks in a date range, while the withdrawals form also filters by checking account and
' optionally by department and by direct deposit. Each branch orders checks newest first. The
' query is deferred, so the database work and any errors happen when the caller enumerates
' evensQuery.
Imports AME_BL.D_PR_EmployeeInfo
Imports AxAcroPDFLib
Imports C1.C1Report
Imports C1.Win
Imports C1.Win.C1BarCode
Imports C1.Win.C1FlexGrid
Imports System.Reflection
Imports System.Data.Linq.SqlClient

Partial Module Module_Main


    ''' <summary>
    ''' Fills evensQuery for frmCheckRegister or frmCheckRegisterWithdrawals only; there is no Case
    ''' Else, so for any other form the caller's evensQuery is left as it was passed in.
    ''' strParametrDate1 and strParametrDate2 must be text CDate accepts and bound the range
    ''' inclusively by whole day. strAccountID must be numeric text for the withdrawals form.
    ''' strCustomerId, when given, narrows to one employee. lngDeratment above 1 selects one
    ''' department; 1 or less means all departments.
    ''' </summary>
    Friend Sub GetEntriesQueryBySelect(ByRef evensQuery As Object,
                                  ByVal SelectForm As AME_Form,
                                  Optional ByVal strAccountID As String = Nothing,
                                  Optional ByVal strParametrDate1 As String = Nothing,
                                  Optional ByVal strParametrDate2 As String = Nothing,
                                  Optional ByVal strCustomerId As String = Nothing,
                                  Optional ByVal blnShowDirectDepositChecks As Boolean = False,
                                  Optional ByVal lngDeratment As Long = 1)

        ' The context is not disposed here: the returned query is deferred and runs on this
        ' context when enumerated, so disposing it in this method would make that later
        ' enumeration fail.
        Dim objDB_Context As New MyDatabaseContext(Utility.g_strConnectionString)
        ' Turning tracking off makes the context read-only for rows it loads, which suits a
        ' display query; it has to be set before any query runs on the context.
        objDB_Context.ObjectTrackingEnabled = False

        Select Case SelectForm
            Case AME_Form.frmCheckRegister

                ' A supplied customer id limits the register to one employee; without it, every
                ' check that belongs to any employee is shown.
                If strCustomerId IsNot Nothing Then
                    ' The id text is split on tabs and only the first field is used as the EmpID,
                    ' so "E100" followed by a tab and a name matches employee E100.
                    Dim params0 = strCustomerId.Split(ControlChars.Tab)
                    ' Both sides of the range compare only the date part, so with dates 3/1 and
                    ' 3/31 a check written 3/31 at 4 PM is still included. The projection returns
                    ' Id, date, number, EmpID, total, entry method and void flag, which are the
                    ' grid's columns.
                    evensQuery = objDB_Context.Main_CheckRegister.Where(Function(c) c.PR_EmployeeInfo.EmpID.Equals(params0(0)) And
                                                                                  (CDate(c.CheckDate).Date >= CDate(strParametrDate1).Date And
                                                                                  CDate(c.CheckDate).Date <= CDate(strParametrDate2).Date)) _
                                                                                  .OrderByDescending(Function(c) c.CheckDate) _
                                                                                  .Select(Function(c) New With {
                                                                                          c.Id,
                                                                                          c.CheckDate,
                                                                                          c.CheckNumber,
                                                                                          .EmpID = c.PR_EmployeeInfo.EmpID,
                                                                                          c.CheckTotalAmount,
                                                                                          c.PrEntryMethod,
                                                                                          c.CheckVoid
                                                                                          })
                Else
                    ' Checks with no linked employee (IdEmployee is Nothing) are left out;
                    ' otherwise the same date range, order and columns apply as in the single
                    ' employee branch.
                    evensQuery = objDB_Context.Main_CheckRegister.Where(Function(c) (c.IdEmployee IsNot Nothing) And
                                                                                  (CDate(c.CheckDate).Date >= CDate(strParametrDate1).Date And
                                                                                  CDate(c.CheckDate).Date <= CDate(strParametrDate2).Date)) _
                                                                                .OrderByDescending(Function(c) c.CheckDate) _
                                                                                .Select(Function(c) New With {
                                                                                          c.Id,
                                                                                          c.CheckDate,
                                                                                          c.CheckNumber,
                                                                                          .EmpID = c.PR_EmployeeInfo.EmpID,
                                                                                          c.CheckTotalAmount,
                                                                                          c.PrEntryMethod,
                                                                                          c.CheckVoid
                                                                                          })
                End If

            ' The withdrawals form always filters by the checking account in strAccountID, and its
            ' rows add the bank name, the employee's full name, a Yes/No direct deposit text and
            ' the department id.
            Case AME_Form.frmCheckRegisterWithdrawals

                If strCustomerId IsNot Nothing Then

                    ' As in the check register branch, only the first tab-separated field of
                    ' strCustomerId is taken as the EmpID.
                    Dim params0 = strCustomerId.Split(ControlChars.Tab)

                    ' For a single employee the account and date range are the only extra filters;
                    ' lngDeratment and blnShowDirectDepositChecks are not applied here, so direct
                    ' deposit checks appear either way. CDbl turns strAccountID into a number for
                    ' the comparison with IdCheckingAccount. EmployeeName joins first name, middle
                    ' initial and last name with single spaces, so an empty initial gives "Ann
                    ' Lee" with two spaces.
                    evensQuery = objDB_Context.Main_CheckRegister.Where(Function(c) c.IdCheckingAccount = CDbl(strAccountID) And
                                                                              c.PR_EmployeeInfo.EmpID.Equals(params0(0)) And
                                                                              (CDate(c.CheckDate).Date >= CDate(strParametrDate1).Date And
                                                                              CDate(c.CheckDate).Date <= CDate(strParametrDate2).Date)) _
                                            .OrderByDescending(Function(c) c.CheckDate) _
                                            .Select(Function(c) New With {
                                                      c.Id,
                                                      c.Main_CheckingAccounts.BankName,
                                                      c.CheckDate,
                                                      c.CheckNumber,
                                                      .EmpID = c.PR_EmployeeInfo.EmpID,
                                                      .EmployeeName = c.PR_EmployeeInfo.FName + " " + c.PR_EmployeeInfo.MInitial + " " + c.PR_EmployeeInfo.LName,
                                                      c.CheckTotalAmount,
                                                      .PrDirectDeposit = If(c.PrDirectDeposit, "Yes", "No"),
                                                      .Department = c.PR_EmployeeInfo.DeptID
                                                  })

                Else

                    ' Only a department id greater than 1 adds a DeptID filter; with the default
                    ' of 1, or with 0, the list covers all departments.
                    If lngDeratment > 1 Then

                        ' When the flag is set, direct deposit checks are kept; otherwise they are
                        ' dropped. The same split is repeated in the all-departments branch below.
                        If blnShowDirectDepositChecks Then

                            ' Account, employee link, inclusive date range and department all have
                            ' to match; checks of every payment kind are kept, and PrDirectDeposit
                            ' is shown as "Yes" or "No".
                            evensQuery = objDB_Context.Main_CheckRegister.Where(
                            Function(c) c.IdCheckingAccount = CDbl(strAccountID) And
                                        c.IdEmployee IsNot Nothing And
                                        CDate(c.CheckDate).Date >= CDate(strParametrDate1).Date And
                                        CDate(c.CheckDate).Date <= CDate(strParametrDate2).Date And
                                        c.PR_EmployeeInfo.DeptID = lngDeratment) _
                                        .OrderByDescending(Function(c) c.CheckDate) _
                                        .Select(Function(c) New With {
                                            c.Id,
                                            c.Main_CheckingAccounts.BankName,
                                            c.CheckDate,
                                            c.CheckNumber,
                                            .EmpID = c.PR_EmployeeInfo.EmpID,
                                            .EmployeeName = c.PR_EmployeeInfo.FName + " " + c.PR_EmployeeInfo.MInitial + " " + c.PR_EmployeeInfo.LName,
                                            c.CheckTotalAmount,
                                            .PrDirectDeposit = If(c.PrDirectDeposit, "Yes", "No"),
                                            .Department = c.PR_EmployeeInfo.DeptID
                                             })

                        Else


                            ' Identical to the query above apart from Not c.PrDirectDeposit, which
                            ' keeps only checks not paid by direct deposit, so every row here
                            ' shows "No" in that column.
                            evensQuery = objDB_Context.Main_CheckRegister.Where(
                            Function(c) c.IdCheckingAccount = CDbl(strAccountID) And
                                        c.IdEmployee IsNot Nothing And
                                        CDate(c.CheckDate).Date >= CDate(strParametrDate1).Date And
                                        CDate(c.CheckDate).Date <= CDate(strParametrDate2).Date And
                                        Not c.PrDirectDeposit And
                                        c.PR_EmployeeInfo.DeptID = lngDeratment) _
                                        .OrderByDescending(Function(c) c.CheckDate) _
                                        .Select(Function(c) New With {
                                            c.Id,
                                            c.Main_CheckingAccounts.BankName,
                                            c.CheckDate,
                                            c.CheckNumber,
                                            .EmpID = c.PR_EmployeeInfo.EmpID,
                                            .EmployeeName = c.PR_EmployeeInfo.FName + " " + c.PR_EmployeeInfo.MInitial + " " + c.PR_EmployeeInfo.LName,
                                            c.CheckTotalAmount,
                                            .PrDirectDeposit = If(c.PrDirectDeposit, "Yes", "No"),
                                            .Department = c.PR_EmployeeInfo.DeptID
                                             })

                        End If

                    Else

                        ' No department filter applies in this branch, so employee checks from
                        ' every department on the account come back.
                        If blnShowDirectDepositChecks Then


                            ' Every employee check on the account inside the date range is
                            ' returned, both direct deposit and paper checks.
                            evensQuery = objDB_Context.Main_CheckRegister.Where(
                                Function(c) c.IdCheckingAccount = CDbl(strAccountID) And
                                        c.IdEmployee IsNot Nothing And
                                        CDate(c.CheckDate).Date >= CDate(strParametrDate1).Date And
                                        CDate(c.CheckDate).Date <= CDate(strParametrDate2).Date) _
                                        .OrderByDescending(Function(c) c.CheckDate) _
                                        .Select(Function(c) New With {
                                            c.Id,
                                            c.Main_CheckingAccounts.BankName,
                                            c.CheckDate,
                                            c.CheckNumber,
                                            .EmpID = c.PR_EmployeeInfo.EmpID,
                                            .EmployeeName = c.PR_EmployeeInfo.FName + " " + c.PR_EmployeeInfo.MInitial + " " + c.PR_EmployeeInfo.LName,
                                            c.CheckTotalAmount,
                                            .PrDirectDeposit = If(c.PrDirectDeposit, "Yes", "No"),
                                            .Department = c.PR_EmployeeInfo.DeptID
                                             })


                        Else
                            ' Same account and date filters as the query above, but checks paid by
                            ' direct deposit are excluded.
                            evensQuery = objDB_Context.Main_CheckRegister.Where(
                                        Function(c) c.IdCheckingAccount = CDbl(strAccountID) And
                                                c.IdEmployee IsNot Nothing And
                                                CDate(c.CheckDate).Date >= CDate(strParametrDate1).Date And
                                                CDate(c.CheckDate).Date <= CDate(strParametrDate2).Date And
                                                Not c.PrDirectDeposit) _
                                            .OrderByDescending(Function(c) c.CheckDate) _
                                            .Select(Function(c) New With {
                                                        c.Id,
                                                        c.Main_CheckingAccounts.BankName,
                                                        c.CheckDate,
                                                        c.CheckNumber,
                                                        .EmpID = c.PR_EmployeeInfo.EmpID,
                                                        .EmployeeName = c.PR_EmployeeInfo.FName + " " + c.PR_EmployeeInfo.MInitial + " " + c.PR_EmployeeInfo.LName,
                                                        c.CheckTotalAmount,
                                                        .PrDirectDeposit = If(c.PrDirectDeposit, "Yes", "No"),
                                                        .Department = c.PR_EmployeeInfo.DeptID
                                             })

                        End If

                    End If

                End If

        End Select

    End Sub


End Module
