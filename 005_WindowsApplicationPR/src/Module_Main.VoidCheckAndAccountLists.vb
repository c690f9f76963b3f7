' Voids a check register entry and fills caller-supplied lookup collections with employees,
' chart-of-account entries and payroll descriptions read through a LINQ to SQL context. Voiding
' deletes the check's pay and deduction rows, then sets its void flag, and commits everything at
' once. Each list method opens its own read-only context, orders the rows, and calls add on the
' late-bound map with the row Id as key and display text as value. The methods share nothing but
' the global connection string.
Imports System.Data.SqlClient
Imports System.Reflection
Imports C1.Win.C1Input
Imports C1.Win.C1FlexGrid
Imports dorvolio = WELSANOR.WELSANOR

Partial Module Module_Main
    'Void Check
    Friend Sub VoidCheckInfo(ByVal id As String)
        ' The SubmitChanges calls below share one transaction, so an exception part way through
        ' leaves none of the changes applied.
        Dim ctx As MyDatabaseContext
        Try
            ctx = New MyDatabaseContext(g_strConnectionString)
            ctx.Connection.Open()
            ' Assigning the transaction to the context makes every later SubmitChanges run inside
            ' it.
            ctx.Transaction = ctx.Connection.BeginTransaction()
            Dim getCheckRegister As Main_CheckRegister = (From p In ctx.Main_CheckRegister
                                      Where p.Id = id).First
            If Not IsNothing(getCheckRegister) Then
                'Delete Pay information
                For Each deletePI In getCheckRegister.PR_PayInformation
                    ctx.PR_PayInformation.DeleteOnSubmit(deletePI)
                Next
                ctx.SubmitChanges()

                For Each deleteDI In getCheckRegister.PR_DeductionInformation
                    ctx.PR_DeductionInformation.DeleteOnSubmit(deleteDI)
                Next
                ctx.SubmitChanges()
                'Void
                getCheckRegister.CheckVoid = True
                ctx.SubmitChanges()
            End If
            ' Only this commit makes the deletions and the void flag permanent.
            ctx.Transaction.Commit()
            ctx.Connection.Close()
        Catch ex As Exception
            If ctx IsNot Nothing Then ctx.Connection.Close()
            ' The error is shown to the user rather than rethrown, so the caller gets no sign that
            ' the void failed.
            AMEMessageBoxShow(0, ex.Message)
        End Try
    End Sub
    'Get Employee List from database
    Friend Sub GetEmployeeListFromDB(ByRef map As Object, Optional ByVal blnActiveFlag As Boolean = True)
        Dim ctx As New MyDatabaseContext(g_strConnectionString)
        ' Tracking is turned off because these rows are only read, never submitted back.
        ctx.ObjectTrackingEnabled = False
        Dim getData = From p In ctx.PR_EmployeeInfo
                      Order By p.LName, p.FName, p.MInitial
                      Select New With {p.Id, p.EmpID, p.FName, p.MInitial, p.LName, p.DateOfTermination}
        If getData IsNot Nothing Then
            Dim iLoop As Integer = 1
            ' The query runs here, when it is enumerated.
            For Each element In getData
                ' When the flag is set, only employees with no termination date are listed.
                If blnActiveFlag = True Then
                    If IsNothing(element.DateOfTermination) Then
                        If IsNothing(element.MInitial) Then
                            ' A row with EmpID 17 and no middle initial becomes
                            ' "17<tab>Last<tab>First"; with an initial, a fourth tab-separated
                            ' field is appended.
                            map.add(element.Id, element.EmpID.ToString + vbTab + element.LName.ToString + vbTab + element.FName.ToString)
                        Else
                            map.add(element.Id, element.EmpID.ToString + vbTab + element.LName.ToString + vbTab + element.FName.ToString + vbTab + element.MInitial.ToString)
                        End If
                        iLoop = iLoop + 1
                    End If
                Else
                    If IsNothing(element.MInitial) Then
                        map.add(element.Id, element.EmpID.ToString + vbTab + element.LName.ToString + vbTab + element.FName.ToString)
                    Else
                        map.add(element.Id, element.EmpID.ToString + vbTab + element.LName.ToString + vbTab + element.FName.ToString + vbTab + element.MInitial.ToString)
                    End If
                    iLoop = iLoop + 1
                End If
            Next
        End If
    End Sub

    'Get chart of account list from database
    Friend Sub GetChartOfAccountNumberListFromDB(ByRef map As Object)
        ' A key-0 entry with empty text is added first, giving the list a blank choice ahead of
        ' the real accounts.
        map.add(0, "")
        Dim ctx As New MyDatabaseContext(g_strConnectionString)
        ctx.ObjectTrackingEnabled = False
        Dim getData = From p In ctx.GL_ChartOfAccounts
                      Order By p.AccountNumber
                      Select New With {p.Id, p.AccountNumber, p.AccountName}
        If Not getData Is Nothing Then
            Dim iLoop As Integer = 1
            For Each element In getData
                ' Account number 1000 named Cash is shown as "1000 - Cash".
                map.add(element.Id, element.AccountNumber.ToString + " - " + element.AccountName.ToString)
                iLoop = iLoop + 1
            Next
        End If
    End Sub

    Friend Sub GetGLAccountNameListFromDB(ByRef map As Object)
        Dim ctx As New MyDatabaseContext(g_strConnectionString)
        ctx.ObjectTrackingEnabled = False
        ' Descriptions are listed in Id order, not alphabetically.
        Dim getData = From p In ctx.PR_Descriptions
                      Order By p.Id
                      Select New With {p.Id, p.Description}
        If Not getData Is Nothing Then
            Dim iLoop As Integer = 1
            For Each element In getData
                map.add(element.Id, element.Description.ToString())
                iLoop = iLoop + 1
            Next
        End If
    End Sub
End Module
