' Bulk-loads every row of a DataTable into a named SQL Server Compact table, opening a connection
' from the shared g_strConnectionString only for the copy and releasing it afterwards.
Imports AxAcroPDFLib
Imports C1.C1Pdf
Imports ClosedXML.Excel
Imports C1.Win.C1FlexGrid

Imports C1.Framework

Imports C1.Win.C1Themes
Imports System.Drawing.Printing

Partial Module Module_PostToGL
    Friend Sub UpdateTable(ByVal dt As DataTable, ByVal strTableName As String)
        Dim pConnString As New SqlServerCe.SqlCeConnection(g_strConnectionString)
        Dim pBulkCopy As ErikEJ.SqlCe.SqlCeBulkCopy = Nothing
        Try
            pBulkCopy = New ErikEJ.SqlCe.SqlCeBulkCopy(pConnString)
            pBulkCopy.DestinationTableName = strTableName
            ' Setting the batch size to the row count sends the whole table as one batch.
            pBulkCopy.BatchSize = dt.Rows.Count
            pBulkCopy.BulkCopyTimeout = 0
            If pConnString.State = ConnectionState.Closed Then pConnString.Open()
            pBulkCopy.WriteToServer(dt)
            pBulkCopy.Close()
            pConnString.Close()
        Finally
            ' This runs even if WriteToServer throws; after a successful copy, the copier is
            ' closed a second time here.
            If Not pBulkCopy Is Nothing Then pBulkCopy.Close()
            If Not pConnString Is Nothing Then
                CType(pConnString, IDisposable).Dispose()
            End If
        End Try
    End Sub

End Module
