Partial Module Module_PostToGL

    ''' <summary>
    ''' The debit and credit G/L accounts set up for one posting code (a PR_Descriptions ID) in one
    ''' department (PR_ResAccountInfo); both stay 0 when none is set up.
    ''' </summary>
    Friend Sub RetrievePostingAccounts(ByRef lngDebitAccount As Long, ByRef lngCreditAccount As Long, ByVal lngCodeID As Long, ByVal lngDepartmentID As Long)
        lngDebitAccount = 0
        lngCreditAccount = 0
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
                db.ObjectTrackingEnabled = False
                Dim account = (From a In db.PR_ResAccountInfo Where a.CodeID = lngCodeID And a.DepartmentID = lngDepartmentID).FirstOrDefault
                If account IsNot Nothing Then
                    lngDebitAccount = account.Debit.GetValueOrDefault
                    lngCreditAccount = account.Credit.GetValueOrDefault
                End If
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The G/L account of a checking account, credited when a check is drawn on it; 0 when it has none.</summary>
    Friend Function GetCreditIDInfoByAccountID(ByVal lngCheckingAccountID As Long?) As Long
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
                db.ObjectTrackingEnabled = False
                Return (From a In db.Main_CheckingAccounts Where a.Id = lngCheckingAccountID.GetValueOrDefault Select a.IdChartOfAccounts).FirstOrDefault.GetValueOrDefault
            End Using
        Catch ex As Exception
            Return 0
        End Try
    End Function

End Module
