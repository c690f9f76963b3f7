' Adds up the state-withholding-taxable pay one employee received in one state between two dates,
' in a single database query. Returns 0 when nothing matches and passes any database error on to
' the caller.
Imports System.Data.SqlClient
Imports C1.C1Excel
Imports C1.C1Report

Partial Module Module_Calculation

    Friend Function GetSWTWagesAmountExept1099ForEmployee(ByVal strEmployeeID As String, ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal strState As String) As Decimal
        Dim decReturnValue As Decimal = 0
        Try
            ' The context is disposed when the Using block ends, including when the Return or a
            ' thrown error leaves it early.
            Using databasecontext As New MyDatabaseContext(g_strConnectionString)
            ' The rows are only read here, so change tracking is turned off.
            databasecontext.ObjectTrackingEnabled = False
            ' Both date bounds are inclusive, and only check type 2 is counted. The pay type,
            ' joined on IdDescription, and the employee must both carry the SWT flag, and the pay
            ' line must have PayType set and match strState.
            Dim dblTotalIncome As Decimal? = (From pic In databasecontext.PR_PayInformation
                                             Join pt In databasecontext.PR_PayType _
                                             On pic.IdDescription Equals pt.IdDescription _
                                             Where pic.Main_CheckRegister.CheckDate >= datFirstDay _
                                             And pic.Main_CheckRegister.CheckDate <= datLastDay _
                                             AndAlso pic.Main_CheckRegister.CheckType.Equals(2) _
                                             AndAlso pt.SWT _
                                             AndAlso pic.Main_CheckRegister.PR_EmployeeInfo.SWT _
                                             AndAlso pic.StateCode = strState _
                                             AndAlso pic.PayType _
                                             AndAlso pic.Main_CheckRegister.IdEmployee.Equals(strEmployeeID) _
                                             Select pic.TotalAmount).Sum()

            ' The nullable Sum gives Nothing when no rows match, so the result then stays 0.
            If dblTotalIncome.HasValue Then
                decReturnValue = dblTotalIncome
            End If

            Return decReturnValue
            End Using

        Catch ex As Exception
            ' Errors are passed to the caller so they are not mistaken for having no wages.
            Throw
        End Try

    End Function


End Module
