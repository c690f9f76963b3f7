' Sums one employee's SDI-eligible pay amounts for a state over an inclusive check-date range,
' returning zero when no pay rows match.
Imports System.Data.Linq.SqlClient
Imports System.Data.SqlClient
Imports WindowsApplication_PR.Utility

Partial Module Module_Calculation

    Friend Function GetSDIWagesAmountExept1099ForEmployee(ByVal strEmployeeID As String, ByVal datFirstDay As Date,
                                                           ByVal datLastDay As Date, ByVal strState As String) As Decimal
        Dim dclResult As Decimal = 0.0D
        ' Held as nullable because SQL SUM over no rows yields NULL rather than zero.
        Dim mrecsWages As System.Nullable(Of Decimal)

        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
            ' The query only reads rows, so change tracking is switched off.
            db.ObjectTrackingEnabled = False

            ' A pay row counts only when its check has CheckType 2, its pay type, its employee and
            ' its own PayType flag are all SDI-enabled, and its StateOtherCode equals strState.
            mrecsWages = (From c In db.PR_PayInformation
                          Join pt In db.PR_PayType
                          On c.IdDescription Equals pt.IdDescription
                          Where c.Main_CheckRegister.CheckDate >= datFirstDay And
                          c.Main_CheckRegister.CheckDate <= datLastDay AndAlso
                          c.Main_CheckRegister.CheckType.Equals(2) AndAlso pt.SDI AndAlso
                          c.Main_CheckRegister.PR_EmployeeInfo.SDI AndAlso
                    c.StateOtherCode = strState AndAlso c.PayType AndAlso
                          c.Main_CheckRegister.IdEmployee.Equals(strEmployeeID)
                          Select c.TotalAmount).Sum()

            ' With no matching rows the result stays at 0.
            If mrecsWages.HasValue Then
                dclResult = mrecsWages.Value
            End If

            GetSDIWagesAmountExept1099ForEmployee = dclResult
            End Using

        Catch ex As Exception
            ' Errors are passed on to the caller, so a failure is not taken for zero wages.
            Throw
        End Try

    End Function

End Module
