' Wraps a single SqlCeConnection built from the given connection string. Each method opens that
' connection, runs one command and closes it in Finally. Calls on one instance therefore have to
' run one at a time, since opening an already open connection fails. The two query methods hide
' errors by returning Nothing, while the two execute methods rethrow them to the caller.
Imports System.Data.SqlServerCe

Friend Class Module_DatabaseSqlCeAdapter
    '--------------------------------------------------------------------------
    Private sqlConnection As SqlCeConnection
    '--------------------------------------------------------------------------
    Friend Sub New(ByVal connectionString As String)
        sqlConnection = New SqlCeConnection(connectionString)
    End Sub
    '--------------------------------------------------------------------------
    Friend Function QueryDBForTable(ByVal queryCommand As String) As DataTable
        Try
            Dim dataTable As New DataTable("QueryResult")
            Dim sqlCommand As New SqlCeCommand(queryCommand, sqlConnection)
            sqlConnection.Open()
            Dim sqlDataReader As SqlCeDataReader = sqlCommand.ExecuteReader

            ' Load reads the whole result set into the table, so the reader can be closed before
            ' Finally closes the connection.
            dataTable.Load(sqlDataReader)
            sqlDataReader.Close()
            Return dataTable
        Catch ex As Exception
            ' Any failure, including a bad query or an open error, returns Nothing, so callers
            ' must check the result before using it.
            Return Nothing
        Finally
            sqlConnection.Close()
        End Try
    End Function
    '--------------------------------------------------------------------------
    Friend Function QueryDBForScalar(ByVal queryCommand As String) As String
        Try
            Dim sqlCommand As New SqlCeCommand(queryCommand, sqlConnection)
            sqlConnection.Open()
            ' ExecuteScalar gives the first column of the first row, or Nothing when there are no
            ' rows. The result is converted to String on return.
            Return sqlCommand.ExecuteScalar
        Catch ex As Exception
            Return Nothing
        Finally
            sqlConnection.Close()
        End Try
    End Function
    '--------------------------------------------------------------------------
    Friend Sub ExecuteNonQuery(ByVal queryCommand As String)
        ' Errors are passed on to the caller, so it can tell whether the statement ran.
        Try
            Dim sqlCommand As New SqlCeCommand(queryCommand, sqlConnection)
            sqlConnection.Open()
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            sqlConnection.Close()
        End Try
    End Sub
    '--------------------------------------------------------------------------
    Friend Sub UpdateWithParameters(ByVal queryCommand As String, ByVal strsql As String)
        Try
            Dim sqlCommand As New SqlCeCommand(strsql, sqlConnection)
            sqlConnection.Open()
            With sqlCommand
                ' The command text comes from strsql and gets one DateTime parameter, "aTime", set
                ' to the current local time at the moment of execution.
                .Parameters.Add("aTime", SqlDbType.DateTime).Value = Now
                .ExecuteNonQuery()
            End With
        Catch ex As Exception
            Throw
        Finally
            sqlConnection.Close()
        End Try
    End Sub
End Class
