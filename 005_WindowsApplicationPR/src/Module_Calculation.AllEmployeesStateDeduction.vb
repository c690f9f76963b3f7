' Sums one deduction type's amounts for a state and period across non-1099 employees' non-voided
' checks of type 2.
Imports C1.C1Pdf
Imports System.Linq
Imports System.Math
Imports System.Data.Linq.SqlClient
Imports System.Data.SqlClient

Partial Module Module_Calculation

    Function GetStateDeductionAmountExept1099ForAllEmployees(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal strState As String, ByVal DeductionId As PR_DeductionDefault) As Decimal
        Dim decResult As Decimal = 0
        ' Deduction rows may hold the state as passed or its GetStateCode value, so both are
        ' matched.
        Dim strCode As String = GetStateCode(strState)
        Try
            Using _dbEncore = New MyDatabaseContext(Utility.g_strConnectionString)
                ' The query only reads, so change tracking is off.
                _dbEncore.ObjectTrackingEnabled = False

                ' SelectMany pairs every check with every deduction row, and PostID equal to Id
                ' narrows that to a join; both date bounds are inclusive.
                decResult = _dbEncore.Main_CheckRegister.SelectMany(Function(x) _dbEncore.PR_DeductionInformation,
                            Function(target, targetDed) New With {.target = target, .targetDed = targetDed}) _
                            .Where(Function(x) x.target.CheckDate >= datFirstDay And
                                    x.target.CheckDate <= datLastDay And
                                                                x.target.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099 AndAlso
                                                                Not x.target.CheckVoid AndAlso
                                                                             x.target.CheckType.Equals(2) And (x.targetDed.StateCode = strState Or x.targetDed.StateCode = strCode) And
                                                                              x.targetDed.PostID = x.target.Id And x.targetDed.IdDescription = DeductionId) _
                                      .Sum(Function(x) x.targetDed.Amount).GetValueOrDefault

            End Using


            ' With no matching rows the sum is null, which GetValueOrDefault turns into zero.
            Return decResult

        Catch ex As Exception
            ' A failure also returns zero, so callers cannot tell it from a real zero total.
            MsgBox(ex.Message)
            Return 0.0
        End Try

    End Function

End Module
