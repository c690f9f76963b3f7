''' <summary>
''' Looks through every row of PFML_MaternityType and copies MT_ID into idFML for each row whose
''' MT_SubsidyName contains "Childcare" (case-sensitive), so the last matching row wins. If no row
''' matches or an error occurs, idFML keeps whatever value the caller passed in. Errors are shown in
''' a message box and are not passed on.
''' </summary>
Module Module_CT
    Friend Sub GetCT_IDForPFML(ByRef idFML As Long)
        '----------------------------------------------------------------------------------------
        Dim strSQL As String = "SELECT MT_SubsidyName,MT_ID FROM PFML_MaternityType"
        Using sqlConnection As New SqlServerCe.SqlCeConnection(g_strConnectionString)
            Using sqlCommand As New SqlServerCe.SqlCeCommand(strSQL, sqlConnection)
                Try
                    sqlConnection.Open()
                    Using sqlDataReader As SqlServerCe.SqlCeDataReader = sqlCommand.ExecuteReader
                        While sqlDataReader.Read
                            If sqlDataReader.Item("MT_SubsidyName").ToString.Contains("Childcare") Then
                                idFML = CType(sqlDataReader.Item("MT_ID"), Long)
                            End If
                        End While
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message)
                Finally
                    sqlConnection.Close()
                End Try
            End Using
        End Using
    End Sub
End Module
