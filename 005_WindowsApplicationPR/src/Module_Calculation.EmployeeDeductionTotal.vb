
' Sums the deduction amounts for one employee's check-register entries of check type 2 whose check
' dates fall within an inclusive range, matching deduction rows to entries by post ID.
Partial Module Module_Calculation

#Region "DEFINE"

#Region "Delegate"


#End Region

#Region "Constant"


#End Region

#Region "Structure"


#End Region

#Region "Shared Variable"


#End Region

#End Region

#Region "Function & Sub"
    Friend Function GetTotalDeductionForEmployee(ByVal strEmployeeID As String, ByVal datFirstDay As Date, ByVal datLastDay As Date) As Decimal
        Dim pr1060 As Decimal = 0
        Dim objValue As Object = Nothing
        Dim objMainDataContext As New MyDatabaseContext(g_strConnectionString)
        objMainDataContext.ObjectTrackingEnabled = False

        Try
            ' Both date bounds are inclusive, so a check dated exactly datLastDay still counts,
            ' and the PostID = Id condition turns the cross join into an inner join.
            objValue = (From pr In objMainDataContext.Main_CheckRegister
                 From Obj In objMainDataContext.PR_DeductionInformation
                 Where pr.IdEmployee.Equals(strEmployeeID) And
                            (pr.CheckDate >= datFirstDay And pr.CheckDate <= datLastDay) AndAlso
                            pr.CheckType.Equals(2) And Obj.PostID = pr.Id
                 Select Obj.Amount).Sum

            ' If the sum comes back as Nothing, the returned total stays 0.
            If objValue IsNot Nothing Then
                pr1060 = CDec(objValue)
            End If

            Return pr1060
        Catch ex As Exception
            ' A failure is passed on to the caller, so it is not mistaken for having no deductions.
            Throw
        End Try
    End Function
#End Region
End Module
