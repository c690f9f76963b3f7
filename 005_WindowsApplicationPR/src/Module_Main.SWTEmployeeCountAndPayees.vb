' Reads payroll data for SWT reporting: a count of distinct SWT employees paid in a check-date
' range, a display name for journal reports, and a bound list of tax deposit payees. Each routine
' opens its own context from g_strConnectionString with object tracking off, since it only reads.
Imports System.Data.SqlClient
Imports ExtensionMethodsLibrary
Imports System.Data.Linq.SqlClient
Imports System.Data.Linq
Imports System.Math

Partial Module Module_Main
    Friend Function GetNumberOfEmployeesSubjecttoSWTForState(ByVal datFirstDay As Date, ByVal datLastDay As Date, ByVal strState As String) As Integer
        Dim ctx As MyDatabaseContext
        Dim iTotal As Integer = 0

        ctx = New MyDatabaseContext(g_strConnectionString)
        ctx.ObjectTrackingEnabled = False
        Try
            ' The join yields one row per check, so Distinct on the Id counts an employee with
            ' several checks only once; both date bounds are inclusive and 1099 employees are left
            ' out.
            Dim lst = From e In ctx.PR_EmployeeInfo
                      Join c In ctx.Main_CheckRegister
                      On e.Id Equals c.IdEmployee
                      Where c.CheckDate >= datFirstDay And
                                            c.CheckDate <= datLastDay AndAlso
                                            e.StateCode.Equals(strState) AndAlso
                                            e.SWT AndAlso
                                            e.EmpType <> PR_EmployeeType._1099
                      Select e.Id Distinct

            If lst IsNot Nothing Then iTotal = lst.Count()

            Return iTotal
        Catch ex As Exception
            ' Any exception yields 0, so callers cannot tell a failure from a period with no
            ' matching employees.
            Return 0
        End Try
    End Function
    Friend Function GetEmployeeNameForJournalReport(ByVal strID As String) As String
        Dim ctx As MyDatabaseContext
        Dim objEmployeeInfo As PR_EmployeeInfo
        Dim strEmployeeName As String = 0

        Try
            ctx = New MyDatabaseContext(g_strConnectionString)
            ctx.ObjectTrackingEnabled = False
            ' First throws when no row has this Id; the catch then returns 0, which converts to
            ' the string "0".
            objEmployeeInfo = (From e In ctx.PR_EmployeeInfo
                              Where e.Id = strID
                              Select e).First()
            ' Produces last name, comma, first name, middle initial, then employee ID, separated
            ' by spaces.
            If objEmployeeInfo IsNot Nothing Then strEmployeeName = objEmployeeInfo.LName + ", " + objEmployeeInfo.FName + " " + objEmployeeInfo.MInitial + " " + objEmployeeInfo.EmpID + ""
            Return strEmployeeName
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Friend Sub GetTaxDepositPayeeInformationList(ByRef cmbBox As Object)
        Dim ctx As MyDatabaseContext

        ctx = New MyDatabaseContext(g_strConnectionString)
        ctx.ObjectTrackingEnabled = False
        Dim query = (From c In ctx.PR_TaxDepositPayeeInformation
                     Order By c.Id
                     Select New With {.Id = c.Id, .Description = c.PayeeName}).AsQueryable()

        If query IsNot Nothing Then
            ' cmbBox is late-bound, so a wrong member name fails only at run time.
            cmbBox.DataSource = query

            cmbBox.DisplayMember = "Description"
            cmbBox.ValueMember = "Id"
        End If
    End Sub
End Module
