' Totals one employee's deduction amounts of a given type for one state over an inclusive
' check-date range, counting only unvoided checks of type 2 from non-1099 employees. Any error is
' shown in a message box and the result is zero.
Imports System.Data.SqlServerCe
Imports C1.C1Pdf
Imports C1.C1Report
Imports System.Math
Imports System.XML
Imports C1.Win.C1Command
Imports C1.Win.C1BarCode
Imports C1.Win.C1FlexGrid
Imports System.Data.Linq.SqlClient
Imports System.Linq
Imports System.Data.Linq
Partial Module Module_Calculation
#Region "FindAmountExceptTaxInfo"

    ''' <summary>
    ''' Sum of an employee's state deduction amounts for a deduction type, excluding 1099 employees
    ''' </summary>

    Friend Function GetStateDeductionAmountExept1099ForEmployee(ByVal strEmployeeID As String, ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal strState As String, ByVal DeductionId As PR_DeductionDefault) As Decimal
        Dim decAmount As New Decimal(0)
        Try
            Dim db As New MyDatabaseContext(g_strConnectionString)
            ' The query only reads, so change tracking is switched off.
            db.ObjectTrackingEnabled = False
            ' Deduction rows are tied to checks by PostID matching the check Id. Both date bounds
            ' are inclusive, so two matching deductions of 12.50 and 7.50 give 20.00.
            Dim decSum As Decimal? = (From target In db.Main_CheckRegister From targetDed In db.PR_DeductionInformation Where target.IdEmployee.Equals(strEmployeeID) And
                                (target.CheckDate >= datFirstDay And
                                target.CheckDate <= datLastDay) And
                                target.PR_EmployeeInfo.EmpType <> PR_EmployeeType._1099 AndAlso
                                Not target.CheckVoid AndAlso
                                target.CheckType.Equals(2) And
                                targetDed.StateCode = strState And
                                targetDed.PostID = target.Id And
                                targetDed.IdDescription = DeductionId Select targetDed.Amount).Sum
            ' When no rows match, the sum is Nothing and zero is returned.
            If decSum.HasValue Then decAmount = decSum.Value
        Catch ex As Exception
            ' A failed lookup is shown, and zero is returned.
            MsgBox(ex.Message)
            decAmount = 0
        End Try

        Return decAmount
    End Function

#End Region

End Module
