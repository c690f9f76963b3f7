' Turns stored payroll codes and employee records into display text. GetEmployeeList reads every
' employee through a LINQ to SQL context and appends one line per employee to the caller's string.
' The three lookups each parse a string with Val and map the number to a fixed label.
Imports System.Data.SqlClient
Imports WindowsApplication_PR.GlobalVariables
Imports System.Data.Linq.SqlClient
Imports System.Data.Linq

Partial Module Module_Main


#Region "Menu Function"

    ''' <summary>
    ''' Text is appended to strTemp, so anything already in it is kept; any failure, including a
    ''' termination date CDate cannot parse, empties strTemp entirely, prior text included.
    ''' </summary>
    Friend Sub GetEmployeeList(ByRef strTemp As String, Optional blnOrderByID As Boolean = True)
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' Tracking is off because the query only reads rows.
        db.ObjectTrackingEnabled = False

        Try
            Dim x = Nothing
            ' True sorts by EmpID; False sorts by last name, then first name.
            If blnOrderByID Then
                x = From E In db.PR_EmployeeInfo Order By E.EmpID Select New With {E.Id, E.EmpID, E.FName, E.LName, E.MInitial, Key E.DateOfTermination}

            Else
                x = From E In db.PR_EmployeeInfo Order By E.LName, E.FName Select New With {E.Id, E.EmpID, E.FName, E.LName, E.MInitial, Key E.DateOfTermination}
            End If
            If x IsNot Nothing Then
                For Each E In x

                    If ((E.DateOfTermination Is Nothing) = True) Or ((E.DateOfTermination Is "") = True) Then
                        strTemp += (E.EmpID & vbTab & E.LName & " " & E.FName & vbLf)
                    Else
                        strTemp += (E.EmpID & vbTab & E.LName & " " & E.FName & " (Date of Termination:" & CDate(E.DateOfTermination).ToShortDateString & ")" & vbLf)
                    End If
                Next

            End If
        Catch ex As Exception
            strTemp = ""
        End Try

    End Sub

    ''' <summary>
    ''' Val reads the leading number, so "3x" gives "Taxable Corrected"; codes outside 1 to 5 give
    ''' an empty string.
    ''' </summary>
    Friend Function GetMiscTypeMethod(ByRef strTemp As String) As String
        Dim varValue As Double

        varValue = Val(strTemp)
        If varValue = 1 Then
            Return "Non-Taxable (No Tax)"
        ElseIf varValue = 2 Then
            Return "Taxable"
        ElseIf varValue = 3 Then
            Return "Taxable Corrected"
        ElseIf varValue = 4 Then
            Return "Non-Paid Taxable (Employer Provided)"
        ElseIf varValue = 5 Then

            Return "Non-Paid Non-Taxable (Employer Provided)"



        Else
            Return ""
        End If

    End Function

    Friend Function GetPreTaxTypeMethod(ByRef strTemp As String) As String
        Dim varValue As Double

        varValue = Val(strTemp)
        If varValue = 1 Then
            Return "Taxed (Add to Gross Income)"
        ElseIf varValue = 2 Then
            Return "Not Taxed (Paid Individually)"
        ElseIf varValue = 3 Then
            Return "Not Taxed (Paid by Company)"
        ElseIf varValue = 4 Then
            Return "Other"
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Unlike the other lookups this never returns empty: Val of an empty or non-numeric string is
    ''' 0, giving "Check", and any value other than 0, 1 or 2 yields the lay-off label.
    ''' </summary>
    Friend Function GetPayMethod(ByRef strTemp As String) As String
        Dim varValue As Double

        varValue = Val(strTemp)
        If varValue = 0 Then
            Return "Check"
        ElseIf varValue = 1 Then
            Return "Cash"
        ElseIf varValue = 2 Then
            Return "Direct-Deposit"
        Else
            Return "No Pay(Lay-off)"
        End If

    End Function


#End Region

End Module
