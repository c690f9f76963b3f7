' Finds the SubCo company whose name contains SBD_CONSTANTS_FLORIDA_CONTRACTOR and writes its
' CO_ID into the caller's variable.
Option Explicit On

Imports System.Data.SqlServerCe

Module Module_CO
    Friend Sub GetCO_IDForFML(ByRef idFML As Long)

        Dim strQuery As String = "SELECT DISTINCT CO_ID, CO_Name FROM SubCo ORDER BY CO_Name"
        Using sqlConnection As New SqlCeConnection(Utility.g_strConnectionString)
            Using sqlCmd As New SqlCeCommand(strQuery, sqlConnection)
                sqlConnection.Open()
                Try
                    Using rdr As SqlCeDataReader = sqlCmd.ExecuteReader()
                        While rdr.Read()
                            ' Every row is scanned, so with several matches the last in CO_Name
                            ' order wins. With none, idFML keeps the value passed in.
                            If (rdr.Item("CO_Name").ToString().Contains(SBD_CONSTANTS_FLORIDA_CONTRACTOR)) Then
                                idFML = rdr.Item("CO_ID")
                            End If
                        End While
                    End Using
                Catch e As Exception
                    ' A failed query is only shown to the user, and idFML keeps whatever it held
                    ' by then.
                    MsgBox(e.Message)
                Finally
                    sqlConnection.Close()
                End Try
            End Using
        End Using
    End Sub

End Module
