Imports System.Data.Linq.SqlClient
Imports System.Data.Linq
Imports Color = System.Drawing.Color

Partial Module Module_Calculation
    Friend Function GetStateDeductionAmountExept1099(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal strState As String, ByVal DeductionId As PR_DeductionDefault) As Decimal
        Dim decReturn As Decimal = 0
        Dim strCode As String = GetStateCode(strState)

        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            db.ObjectTrackingEnabled = False
            ' Both date bounds are inclusive; type 3 employees, voided checks and check types
            ' other than 2 are left out.
            Dim _DeductionAmount = (From d In db.Main_CheckRegister
                             From ded In db.PR_DeductionInformation
                             Where _
                             d.CheckDate >= datFirstDay And d.CheckDate <= datLastDay And
                             d.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099 AndAlso Not d.CheckVoid AndAlso
                             d.CheckType.Equals(2) And (ded.StateCode = strState Or ded.StateCode = strCode) And
                             ded.PostID = d.Id And
                             ded.IdDescription = DeductionId
                             Select ded.Amount).Sum

            ' The sum comes back as Nothing when no deduction rows match, so the result stays 0.
            If _DeductionAmount IsNot Nothing Then
                decReturn = _DeductionAmount
            End If

            Return decReturn
        Catch ex As Exception
            ' Any failure is shown and returns 0. It is not thrown: the state return screens call
            ' this from their Load and combo box handlers with no handler of their own.
            MsgBox(ex.Message)
            Return 0
        End Try
    End Function
    Friend Function GetDepartmentPayAmount(ByVal id As Long,
                                           ByVal DepartmentID As Long,
                                           ByVal strConn As String) As Decimal
        Dim decReturn As Decimal = 0
        Dim decTotalPayAmount As Decimal
        Dim decTotalAmount As Decimal
        Try
            decTotalAmount = 0
            decTotalPayAmount = 0

            With New MyDatabaseContext(strConn)
                .ObjectTrackingEnabled = False
                Dim _result = (From c In .PR_PayInformation
                               Where c.PostID = id
                               Select c).ToList

                Dim i As Integer
                For i = 0 To _result.Count - 1
                    ' Only pay lines with PayType set count toward either total.
                    If _result(i).PayType Then
                        If _result(i).DeptID = DepartmentID Then
                            decTotalPayAmount += _result(i).TotalAmount
                        End If
                        decTotalAmount += _result(i).TotalAmount
                    End If
                Next
            End With
            ' Equal totals, including when no pay lines are flagged at all, return 100, which also
            ' keeps the division below from running on a zero total.
            If decTotalAmount = decTotalPayAmount Then
                decReturn = 100
            Else
                ' Gives a percentage rounded to two places, not a fraction, so 250 of 1000 yields
                ' 25.00, while a full share yields 100 from the branch above.
                decReturn = FormatNumber(decTotalPayAmount * 100 / decTotalAmount, 2)
            End If

            Return decReturn
        Catch ex As Exception
            Throw
        End Try
    End Function


End Module
