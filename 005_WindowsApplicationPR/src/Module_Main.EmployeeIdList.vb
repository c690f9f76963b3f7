' Builds employee pick-list entries in a caller-supplied map, keyed by the employee record Id,
' with a label made of last name, first name, optional middle initial and employee number. The
' query is ordered by EmpIDInt, then by id length, then by id text. If reading the query throws,
' the catch block repeats the same loop with an ordering that leaves out EmpIDInt. With the active
' flag set, only rows without a termination date are added.
#Region "Imports"
Imports AxAcroPDFLib
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlServerCe
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports System.Reflection
Imports System.Net.Mail
Imports System.Data.Linq.SqlClient
Imports System.Data.Linq
Imports System.Drawing
Imports C1.Win.C1Input
Imports C1.C1Pdf
#End Region

Partial Module Module_Main
#Region "Valuelist"

#Region "Employee"
    ''' <summary>
    ''' map is late bound. It only needs an Add(key, value) method, and entries are appended to
    ''' whatever it already holds.
    ''' </summary>
    Friend Sub GetEmployeeListID(ByRef map As Object, Optional blnActiveFlag As Boolean = True)
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' Tracking is switched off because the rows are only read, never updated through this
        ' context.
        db.ObjectTrackingEnabled = False
        Try

            ' The query runs lazily, so a database failure shows up during the For Each below and
            ' lands in the Catch. Ordering by length before text puts "9" ahead of "10".
            Dim qTerminatedID = (From itemT In db.PR_EmployeeInfo
                       Order By itemT.EmpIDInt, itemT.EmpID.Length, itemT.EmpID
                       Select New With {itemT.Id, itemT.EmpID, itemT.FName, itemT.LName, itemT.MInitial, itemT.DateOfTermination})



            If qTerminatedID IsNot Nothing Then

                Dim idx As Integer = 1
                For Each itemT In qTerminatedID
                    ' With the default True, rows that have a termination date are skipped; with
                    ' False, every row is added.
                    If blnActiveFlag Then
                        If IsNothing(itemT.DateOfTermination) Then
                            If IsNothing(itemT.MInitial) Then
                                map.Add(itemT.Id, itemT.LName.ToString + "," + itemT.FName.ToString + " - " + itemT.EmpID.ToString)
                            Else
                                ' For example, LName Smith, FName John, MInitial A and EmpID 42
                                ' give "Smith,John A - 42"; without an initial the label is
                                ' "Smith,John - 42".
                                map.Add(itemT.Id, itemT.LName.ToString + "," + itemT.FName.ToString + " " + itemT.MInitial.ToString + " - " + itemT.EmpID.ToString)
                            End If
                            idx += 1
                        End If
                    Else
                        If IsNothing(itemT.MInitial) Then
                            map.Add(itemT.Id, itemT.LName.ToString + "," + itemT.FName.ToString + " - " + itemT.EmpID.ToString)
                        Else
                            map.Add(itemT.Id, itemT.LName.ToString + "," + itemT.FName.ToString + " " + itemT.MInitial.ToString + " - " + itemT.EmpID.ToString)
                        End If
                        idx += 1
                    End If
                Next
            End If
        Catch ex As Exception
            ' This is the same listing without EmpIDInt in the ordering, so rows are sorted by id
            ' length and id text alone.
            Dim qTerminatedID = (From itemT In db.PR_EmployeeInfo
                         Order By itemT.EmpID.Length, itemT.EmpID
                         Select New With {itemT.Id, itemT.EmpID, itemT.FName, itemT.LName, itemT.MInitial, itemT.DateOfTermination})

            If qTerminatedID IsNot Nothing Then

                Dim idx As Integer = 1
                For Each itemT In qTerminatedID
                    If blnActiveFlag Then
                        If IsNothing(itemT.DateOfTermination) Then
                            If IsNothing(itemT.MInitial) Then
                                map.Add(itemT.Id, itemT.LName.ToString + "," + itemT.FName.ToString + " - " + itemT.EmpID.ToString)
                            Else
                                map.Add(itemT.Id, itemT.LName.ToString + "," + itemT.FName.ToString + " " + itemT.MInitial.ToString + " - " + itemT.EmpID.ToString)
                            End If
                            idx += 1
                        End If
                    Else
                        If IsNothing(itemT.MInitial) Then
                            map.Add(itemT.Id, itemT.LName.ToString + "," + itemT.FName.ToString + " - " + itemT.EmpID.ToString)
                        Else
                            map.Add(itemT.Id, itemT.LName.ToString + "," + itemT.FName.ToString + " " + itemT.MInitial.ToString + " - " + itemT.EmpID.ToString)
                        End If
                        idx += 1
                    End If
                Next
            End If

        End Try
    End Sub

#End Region

#End Region

#Region "Port"

#End Region

End Module
