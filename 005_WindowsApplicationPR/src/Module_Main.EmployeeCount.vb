' Counts the distinct employees of one employee type who have at least one check-register entry
' dated within an inclusive date range, returning 0 when the query fails.
Imports System.Data.SqlServerCe
Imports System.Math
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports C1.C1Pdf
Imports System.Reflection
Imports C1.Win.C1Ribbon

Partial Module Module_Main

    Friend Function GetNumberOfEmployeesForPayPeriod(datFirstDay As Date, datLastDay As Date, intEmpType As Integer) As Integer
        Dim db As MyDatabaseContext
        Dim intCount As Integer = 0
        db = New MyDatabaseContext(Utility.g_strConnectionString)
        ' Tracking is switched off because the query only reads.
        db.ObjectTrackingEnabled = False
        Dim qryEmployees As IQueryable(Of Long)
        Try
            ' The join gives one row per check, so Distinct counts an employee with three checks
            ' in the period once.
            qryEmployees = From e In db.PR_EmployeeInfo
                           Join c In db.Main_CheckRegister On e.Id Equals c.IdEmployee
                           Where c.CheckDate >= datFirstDay And c.CheckDate <= datLastDay And e.EmpType.Equals(intEmpType)
                           Select e.Id Distinct
            If qryEmployees IsNot Nothing Then intCount = qryEmployees.Count
            Return intCount
        Catch ex As Exception
            ' Any exception yields 0, the same as a period with no paid employees.
            Return 0
        End Try
    End Function

End Module
