Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlServerCe
Imports C1.Win.C1Input

Module Module_CA

#Region "Code added for CA"

    Friend Sub UpdateStateCodeCA()
        Try
            Using objDataContext As New MyDatabaseContext(g_strConnectionString)
            End Using

        Catch ex As Exception
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Get the payments amount for the DE9 report.
    ''' </summary>
    ''' <returns>Decimal</returns>
    ''' <remarks>
    ''' Sum the tax amounts of the state for the given year and quarter, for the tax descriptions 31 to 34 and 40.
    ''' </remarks>
    Friend Function GetPaymentsAmountForDE9(ByVal intYear As Integer, ByVal intQuarter As Integer) As Decimal

        Dim objResult As Object
        Dim objDataContext As MyDatabaseContext
        Dim decDE9Amount As Decimal = 0

        Try

            objResult = Nothing
            objDataContext = New MyDatabaseContext(g_strConnectionString)
            ' The rows are only read, so change tracking is switched off.
            objDataContext.ObjectTrackingEnabled = False

            ' ToList runs the query once, so the description filter below runs in memory on every
            ' row for the state, year and quarter.
            objResult = (From objRec In objDataContext.PR_TaxInformation
                         Where objRec.State.Equals("California") AndAlso _
                                      objRec.Year.Equals(intYear) AndAlso _
                                      objRec.Quarter.Equals(intQuarter)
                         Select New With {objRec.PR_Descriptions.Description,
                                          .IdDescription = objRec.IdDescription,
                                          objRec.TaxAmount}).ToList

            If Not IsNothing(objResult) Then
                For Each objData In objResult
                    Dim objIdDescription As Object = objData.IdDescription

                    ' Only description IDs 31 through 34 (inclusive) and 40 count toward the
                    ' total. For example, rows 31 = 10, 35 = 20 and 40 = 5 give 15.
                    If (objIdDescription >= 31 AndAlso objIdDescription <= 34) OrElse _
                        objIdDescription = 40 Then
                        decDE9Amount += objData.TaxAmount
                    End If
                Next
            End If

            Return decDE9Amount

        Catch ex As Exception
            ' Any failure returns zero, so callers cannot tell an error from a quarter with no
            ' matching rows.
            Return Decimal.Zero
        End Try

    End Function

    ''' <summary>
    ''' Get the withheld amount for the specified deduction and date range using a single query.
    ''' </summary>
    ''' <param name="datFirstDay">
    ''' The date start to get payment amount of each employees.
    ''' </param>
    ''' <param name="datLastDay">
    ''' The last day to get payment amount of each employees.
    ''' </param>
    ''' <param name="DeductionId">
    ''' The deduction to total.
    ''' </param>
    ''' <returns>
    ''' The total withheld amount.
    ''' </returns>
    ''' <remarks></remarks>
    Friend Function GetTotalWithheldAmountForDE9(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal DeductionId As PR_DeductionDefault) As Decimal
        Dim objPayrollDB As MyDatabaseContext

        Try
            Dim withHeldAmount = Decimal.Zero
            Dim Total As Object = Nothing

            ' Deductions count only when their PostID matches a check register row of check type 2
            ' whose date falls inside the range, with both ends included.
            objPayrollDB = New MyDatabaseContext(Utility.g_strConnectionString)
            ' The rows are only read, so change tracking is switched off.
            objPayrollDB.ObjectTrackingEnabled = False

            'Query the total withheld amount based on different condition that the report need.
            Dim query = From register In objPayrollDB.Main_CheckRegister
                        From deduction In objPayrollDB.PR_DeductionInformation
                        Where CDate(register.CheckDate) >= datFirstDay And
                              CDate(register.CheckDate) <= datLastDay AndAlso
                              register.CheckType.Equals(2) And
                              deduction.PostID = register.Id And
                              deduction.StateCode = "CA" And
                              deduction.IdDescription = CLng(DeductionId)
                        Select deduction.Amount

            'Calculate the total.
            Total = query.Sum()

            'Get total amount.
            If Total IsNot Nothing Then
                ' When nothing matches, Sum yields nothing or raises an error, and both cases end
                ' in zero.
                withHeldAmount = Total
            End If

            'Return the withheld amount.
            Return withHeldAmount

        Catch ex As Exception
            Return Decimal.Zero
        End Try
    End Function

#End Region

End Module
