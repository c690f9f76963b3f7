' Converts employee codes, department Ids, pay-type descriptions and tax codes into their database
' keys or codes, works out the next free numeric employee code, and reads a check date. Each LINQ
' lookup opens its own context on g_strConnectionString with object tracking turned off, because
' rows are only read. It takes the first matching row. When nothing matches or a query throws, it
' returns a neutral value instead of raising an error.
Imports System.Data.Common
Imports System.Data.SqlServerCe
Imports System.Reflection
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1BarCode




Partial Module Module_Main

#Region "Builder"
    ''' <summary>
    ''' Returns the Id of the first employee whose EmpID equals the code. A result of 0 means either
    ''' no match or a failed query, and callers cannot tell the two apart.
    ''' </summary>
    Friend Function GetEmployeeID(ByVal strEmployeeCode As String) As Long
        Dim Result As Long = 0
        Dim rec As PR_EmployeeInfo
        Try
            Dim myDB As New MyDatabaseContext(g_strConnectionString)
            myDB.ObjectTrackingEnabled = False

            rec = (From p In myDB.PR_EmployeeInfo Where p.EmpID = strEmployeeCode).FirstOrDefault

            If Not rec Is Nothing Then
                Result = rec.Id
            End If

            Return Result
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Friend Function GetDepartmentID(ByVal strID As String) As String
        ' Result is a String, so the 0 becomes "0". A missing department therefore returns "0",
        ' while an exception returns an empty string, giving callers two different not-found
        ' values.
        Dim Result As String = 0
        Dim rec As Main_Departments
        Try
            Dim myDB As New MyDatabaseContext(g_strConnectionString)
            myDB.ObjectTrackingEnabled = False

            rec = (From p In myDB.Main_Departments Where p.Id = strID).FirstOrDefault

            If Not rec Is Nothing Then
                Result = rec.DepartmentID
            End If

            Return Result
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Returns one more than the largest all-numeric EmpID, so codes "7", "12" and "A3" give 13.
    ''' Codes that are not whole numbers are skipped, and an empty table gives 1.
    ''' </summary>
    Friend Function GetNewEmployeeID() As Long
        Dim myDB As New MyDatabaseContext(g_strConnectionString)
        myDB.ObjectTrackingEnabled = False
        Dim Max As Long = 0
        Dim Current As Long = 0

        Try

            Dim rec = From p In myDB.PR_EmployeeInfo Select New With {
                .Id = p.Id,
                .EmpID = p.EmpID
            }

            If rec IsNot Nothing Then
                For Each lp In rec
                    If IsNumeric(lp.EmpID) AndAlso Long.TryParse(lp.EmpID, Current) Then

                        If Current > Max Then
                            Max = Current
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
        ' If reading the rows throws partway through, the codes read before the failure still set
        ' Max, so the result can collide with a larger code that was never reached.
        Return Max + 1
    End Function

    Friend Function GetLastCheckDate(IdChecking As Long) As Date
        Dim Adapter_ As New Module_DatabaseSqlCeAdapter(g_strConnectionString)
        Try
            ' The query selects rows with Id greater than IdChecking in ascending Id order, so the
            ' earliest such row comes first. For example, Ids 3, 5 and 9 with IdChecking 4 put row
            ' 5 first.
            Return CDate(Adapter_.QueryDBForScalar("Select CheckDate from PR_Job_AuditCheckListDetails where Id > " & IdChecking & " order by Id asc"))
        Catch es As Exception
            ' Any failure in the query, or in converting its result with CDate, yields today's
            ' date.
            Return Date.Today
        End Try
    End Function

    Friend Function GetPayTypeID(ByVal strDescription As String) As Long
        Dim Result As Long = 0
        Dim rec As PR_Descriptions
        Try
            Dim myDB As New MyDatabaseContext(g_strConnectionString)
            myDB.ObjectTrackingEnabled = False

            ' Only rows with CodeID 1 are searched, so the same description stored under another
            ' CodeID is ignored.
            rec = (From p In myDB.PR_Descriptions Where p.CodeID = 1 And p.Description = strDescription).FirstOrDefault

            If Not rec Is Nothing Then
                Result = rec.Id
            End If

            Return Result
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Friend Function GetLocalID(ByVal strDescription As String) As Long
        Dim Result As Long = 0
        Dim rec As PR_LocalityCode
        Try
            Dim myDB As New MyDatabaseContext(g_strConnectionString)
            myDB.ObjectTrackingEnabled = False

            ' The argument is compared with TaxCode, even though the parameter is named as a
            ' description.
            rec = (From p In myDB.PR_LocalityCode Where p.TaxCode = strDescription).FirstOrDefault

            If Not rec Is Nothing Then
                Result = rec.Id
            End If

            Return Result
        Catch ex As Exception
            Return 0
        End Try
    End Function

#End Region
End Module
