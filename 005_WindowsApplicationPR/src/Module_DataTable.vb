' Builds empty, typed DataTable schemas and runs SQL Server Compact commands against the database
' named by g_strConnectionString. GetDataTable maps an AME_Table value to one of the private
' schema builders. QueryDatabaseForTable loads the rows of any query into a named table, which
' other modules then filter in memory. Each command opens and disposes its own connection, so
' calls share no connection state.
Imports System.Data.SqlServerCe

Module Module_DataTable
    ''' <summary>
    ''' Each member selects one private schema builder in GetDataTable, so a new member needs a
    ''' matching Case there.
    ''' </summary>
    Enum AME_Table
        _GL_Ledger
        _GL_LedgerDetails
        _PR_LabelReports
    End Enum

    Friend Function GetDataTable(ByVal strTable As AME_Table) As DataTable
        ' Starts from an empty table with no columns, so a value with no matching Case returns
        ' that table instead of Nothing.
        GetDataTable = New DataTable

        Select Case (strTable)
            Case AME_Table._GL_Ledger
                GetDataTable = GetTable_GL_Ledger()
            Case AME_Table._GL_LedgerDetails
                GetDataTable = GetTable_GL_LedgerDetails()
            Case AME_Table._PR_LabelReports
                GetDataTable = GetTable_PR_LabelReports()
        End Select
    End Function

    Private Function GetTable_GL_Ledger() As DataTable
        ' The result has columns but no rows, and callers that fill it must use these exact names
        ' and types.
        GetTable_GL_Ledger = New DataTable

        With GetTable_GL_Ledger
            .Columns.Add("JournalDesc", GetType(String))
            .Columns.Add("OriginalAmount", GetType(Decimal))
            .Columns.Add("OriginalCurrencyCode", GetType(String))
            .Columns.Add("OriginalCurrencyDesc", GetType(String))
            .Columns.Add("ID", GetType(Long))
            .Columns.Add("Date", GetType(Date))
            .Columns.Add("PartySubjectID", GetType(Long))
            .Columns.Add("AccountID", GetType(Long))
            .Columns.Add("AccountDesc", GetType(String))
            .Columns.Add("PostDate2", GetType(Date))
            .Columns.Add("ExchangeRateID", GetType(Long))
            .Columns.Add("LineType", GetType(Short))
            .Columns.Add("LedgerID", GetType(Long))
            .Columns.Add("PostDate", GetType(Date))
            .Columns.Add("CreateLastDate", GetType(Date))
            .Columns.Add("FinancalStepUp", GetType(Short))

        End With

    End Function

    Private Function GetTable_GL_LedgerDetails() As DataTable
        GetTable_GL_LedgerDetails = New DataTable

        With GetTable_GL_LedgerDetails
            .Columns.Add("Quantity", GetType(Decimal))
            .Columns.Add("IsIdentityDoc", GetType(Boolean))
            .Columns.Add("IsTemplate", GetType(Boolean))
            .Columns.Add("PartySubjectID", GetType(Long))
            .Columns.Add("ProjectID", GetType(Long))
            .Columns.Add("DetailsAmount", GetType(Long))
            .Columns.Add("DetailsAmountBC", GetType(Long))
            .Columns.Add("LineType", GetType(Long))

        End With

    End Function

    Private Function GetTable_PR_LabelReports() As DataTable
        GetTable_PR_LabelReports = New DataTable

        With GetTable_PR_LabelReports
            .Columns.Add("ReportID", GetType(String))
            .Columns.Add("ReportName", GetType(String))
            .Columns.Add("ReportLink", GetType(String))
            .Columns.Add("FilePath", GetType(String))
        End With
    End Function

    Friend Function GetTable_PayrollSubjectFlags() As DataTable
        GetTable_PayrollSubjectFlags = New DataTable

        ' Twelve Boolean flags are followed by two Long keys. Unlike the other builders, this one
        ' is Friend and is called directly rather than through GetDataTable.
        With GetTable_PayrollSubjectFlags
            .Columns.Add("Flag1", GetType(Boolean))
            .Columns.Add("Flag2", GetType(Boolean))
            .Columns.Add("Flag3", GetType(Boolean))
            .Columns.Add("Flag4", GetType(Boolean))
            .Columns.Add("Flag5", GetType(Boolean))
            .Columns.Add("Flag6", GetType(Boolean))
            .Columns.Add("Flag7", GetType(Boolean))
            .Columns.Add("Flag8", GetType(Boolean))
            .Columns.Add("Flag9", GetType(Boolean))
            .Columns.Add("Flag10", GetType(Boolean))
            .Columns.Add("Flag11", GetType(Boolean))
            .Columns.Add("Flag12", GetType(Boolean))
            .Columns.Add("Key1", GetType(Long))
            .Columns.Add("Key2", GetType(Long))
        End With
    End Function

    Friend Sub DeleteAddressInfoByID(ByVal lnID As Long)
        Try
            Dim command As SqlCeCommand
            Using connection As SqlCeConnection = New SqlCeConnection(g_strConnectionString)
            ' Removes the FS_StreetTypes row whose StreetTypeID equals lnID. When no row matches,
            ' ExecuteNonQuery affects zero rows and nothing is reported.
            command = New SqlCeCommand("Delete from FS_StreetTypes where StreetTypeID = " & lnID, connection)
            connection.Open()

            command.ExecuteNonQuery()

            connection.Close()
            End Using

        Catch e As Exception
            ' Any failure, including one from the delete itself, is shown in a message box and
            ' swallowed, so callers cannot tell whether a row was removed.
            MsgBox("Can not open connection ! " & e.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Friend Function QueryDatabaseForTable(ByVal tableName As String, ByVal queryCommand As String) As DataTable

        ' The table takes the name passed in tableName and is returned even when the query fails.
        Dim returnTable = New DataTable(tableName)

        Using connection As SqlCeConnection = New SqlCeConnection(g_strConnectionString),
            command As SqlCeCommand = New SqlCeCommand(queryCommand, connection)

            ' Open sits outside the Try, so a connection failure is not caught here and propagates
            ' to the caller. Only reader and load errors reach the message box below.
            connection.Open()

            Try

                Using SqlReader As SqlCeDataReader = command.ExecuteReader()

                    ' Load builds the columns from the reader's schema, so the result needs no
                    ' schema from GetDataTable first.
                    returnTable.Load(SqlReader)

                End Using

            Catch ae As Exception
                MsgBox(ae.Message)
            Finally
                connection.Close()

            End Try
        End Using

        QueryDatabaseForTable = returnTable

    End Function

End Module
