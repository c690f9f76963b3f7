''' <summary>
''' Two lookups against the payroll database, both using the shared connection string
''' g_strConnectionString. The first reads every PR_DeductionDefault row and hands back, through
''' idFML, the Id of a row whose ME_PFML text contains "ML". The second totals the deduction amounts
''' for one deduction on checks of type 2 that are not void and fall within a date range.
''' </summary>
Module Module_ME
    Friend Sub GetME_IDForPFML(ByRef idFML As Long)
        Dim strSQL As String = "SELECT * From PR_DeductionDefault"
        'using cause everything within that block gets disposed / closed - change from access to sqlCe
        Using con As New SqlServerCe.SqlCeConnection(g_strConnectionString)
            Using cmd As New SqlServerCe.SqlCeCommand(strSQL, con)

                con.Open()
                Try
                    Using dr = cmd.ExecuteReader
                        While dr.Read
                            ' The loop never exits early, so if several rows match, the last one
                            ' read wins; if none match, idFML keeps whatever value the caller
                            ' passed in.
                            If dr("ME_PFML").ToString.Contains("ML") Then idFML = dr("Id")
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                Finally
                    con.Close()
                End Try

            End Using
        End Using
    End Sub

    Friend Function GetMePFMLWithheldInfo(datFirstDay As Date, datLastDay As Date, DeductionId As PR_DeductionDefault) As Decimal
        Dim withheld As Decimal = 0

        Try
            Dim myContext As New MyDatabaseContext(g_strConnectionString)
            myContext.ObjectTrackingEnabled = False
            ' The two sources are paired by Di.PostID = Cr.Id, and both date bounds are inclusive.
            Dim withheld2 = (From Cr In myContext.Main_CheckRegister
                        From Di In myContext.PR_DeductionInformation
                        Where Cr.CheckDate >= datFirstDay And Cr.CheckDate <= datLastDay AndAlso Not Cr.CheckVoid AndAlso Cr.CheckType.Equals(2) And Di.PostID = Cr.Id And Di.IdDescription = DeductionId
                        Select Di.Amount).Sum
            ' A sum over no matching rows comes back with no value, so the total stays 0.
            If (withheld2.HasValue) Then withheld = withheld2.Value

            Return withheld

        Catch ex As Exception
            ' Any error is passed on to the caller, so it is not taken as nothing withheld.
            Throw
        End Try


    End Function
End Module
