// Stand-in for ErikEJ's SqlCeBulkCopy (ErikEJ.SqlCe), the bulk loader the programs use to write a
// DataTable, a data reader or a list of entity objects into one table. Here it is a parameterised
// INSERT per row inside a transaction (one per BatchSize rows). Source columns are matched to the
// table's columns by name, without regard to case (an entity's members by their Column name); a
// source column the table lacks fails the copy. The identity column is filled by the table, not
// from the source. Without
// KeepNulls a null goes in as the column's default, where the column has one. Decimals are rounded
// to their column's scale, as SQL CE stores them.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Data.Linq.Mapping;
using System.Data.SqlServerCe;
using System.Linq;
using System.Reflection;
using Mono.Data.Sqlite;

namespace ErikEJ.SqlCe
{
    [Flags]
    public enum SqlCeBulkCopyOptions
    {
        Default = 0,
        KeepNulls = 8
    }

    public sealed class SqlCeBulkCopy : IDisposable
    {
        readonly SqlCeConnection connection;
        readonly bool ownsConnection;
        readonly SqlCeBulkCopyOptions options;
        readonly SqlCeTransaction transaction;

        public SqlCeBulkCopy(string connectionString) : this(connectionString, SqlCeBulkCopyOptions.Default) { }

        public SqlCeBulkCopy(string connectionString, SqlCeBulkCopyOptions copyOptions)
        {
            connection = new SqlCeConnection(connectionString);
            ownsConnection = true;
            options = copyOptions;
        }

        public SqlCeBulkCopy(SqlCeConnection connection) : this(connection, SqlCeBulkCopyOptions.Default, null) { }

        public SqlCeBulkCopy(SqlCeConnection connection, SqlCeBulkCopyOptions copyOptions, SqlCeTransaction transaction)
        {
            this.connection = connection;
            options = copyOptions;
            this.transaction = transaction;
        }

        public string DestinationTableName { get; set; }

        /// <summary>Rows written in one transaction; 0 writes all rows in one.</summary>
        public int BatchSize { get; set; }

        /// <summary>Accepted; the rows are written without a time limit.</summary>
        public int BulkCopyTimeout { get; set; }

        public void WriteToServer(DataTable table)
        {
            var names = table.Columns.Cast<DataColumn>().Select(c => c.ColumnName).ToArray();
            Write(names, table.Rows.Cast<DataRow>().Where(r => r.RowState != DataRowState.Deleted)
                .Select(r => names.Select(n => r[n]).ToArray()));
        }

        public void WriteToServer(IDataReader reader)
        {
            var names = Enumerable.Range(0, reader.FieldCount).Select(reader.GetName).ToArray();
            Write(names, Rows(reader));
        }

        static IEnumerable<object[]> Rows(IDataReader reader)
        {
            while (reader.Read())
            {
                var values = new object[reader.FieldCount];
                reader.GetValues(values);
                yield return values;
            }
        }

        /// <summary>Writes a list of objects: each public property is a source column, named by its
        /// Column attribute where it has one.</summary>
        public void WriteToServer(IEnumerable collection)
        {
            var items = collection.Cast<object>().ToList();
            if (items.Count == 0) return;
            var properties = items[0].GetType().GetProperties(BindingFlags.Public | BindingFlags.Instance)
                .Where(p => p.CanRead && p.GetIndexParameters().Length == 0).ToArray();
            var mapped = properties.Where(p => p.GetCustomAttribute<ColumnAttribute>() != null).ToArray();
            if (mapped.Length > 0) properties = mapped;
            var names = properties.Select(p => p.GetCustomAttribute<ColumnAttribute>()?.Name ?? p.Name).ToArray();
            Write(names, items.Select(item => properties.Select(p => p.GetValue(item, null)).ToArray()));
        }

        sealed class Column
        {
            public string Name;
            public int Source;
            public int Scale;
            public bool HasDefault;
        }

        void Write(string[] sourceNames, IEnumerable<object[]> rows)
        {
            if (string.IsNullOrEmpty(DestinationTableName)) throw new InvalidOperationException("DestinationTableName is not set.");
            bool opened = false;
            if (connection.State != ConnectionState.Open) { connection.Open(); opened = true; }
            // One INSERT for each set of columns given: a null left to its column's default leaves the column out.
            var commands = new Dictionary<string, SqliteCommand>();
            SqliteTransaction batch = null;
            string sql = "";
            try
            {
                var columns = Columns(sourceNames);
                if (columns.Count == 0) return;
                bool keepNulls = (options & SqlCeBulkCopyOptions.KeepNulls) != 0;
                int inBatch = 0;
                foreach (var row in rows)
                {
                    var values = columns.Select(c => SqlCeValues.ToStorage(row[c.Source], c.Scale)).ToArray();
                    var given = Enumerable.Range(0, columns.Count).Where(i => keepNulls || !columns[i].HasDefault || !(values[i] is DBNull)).ToArray();
                    string key = string.Join(",", given);
                    if (!commands.TryGetValue(key, out SqliteCommand cmd))
                    {
                        cmd = connection.Inner.CreateCommand();
                        sql = given.Length == 0 ? "INSERT INTO [" + DestinationTableName + "] DEFAULT VALUES"
                            : "INSERT INTO [" + DestinationTableName + "] (" + string.Join(", ", given.Select(i => "[" + columns[i].Name + "]")) +
                              ") VALUES (" + string.Join(", ", given.Select(i => "@v" + i)) + ")";
                        cmd.CommandText = sql;
                        foreach (int i in given) cmd.Parameters.Add(new SqliteParameter("@v" + i, DBNull.Value));
                        commands[key] = cmd;
                    }
                    foreach (int i in given) cmd.Parameters["@v" + i].Value = values[i];
                    if (transaction != null) cmd.Transaction = transaction.Inner;
                    else if (connection.ActiveTransaction != null) cmd.Transaction = connection.ActiveTransaction.Inner;
                    else
                    {
                        if (batch == null) batch = connection.Inner.BeginTransaction(IsolationLevel.Serializable);
                        cmd.Transaction = batch;
                    }
                    sql = cmd.CommandText;
                    cmd.ExecuteNonQuery();
                    if (batch != null && BatchSize > 0 && ++inBatch >= BatchSize)
                    {
                        batch.Commit();
                        batch = null;
                        inBatch = 0;
                    }
                }
                batch?.Commit();
                batch = null;
            }
            catch (SqliteException e)
            {
                throw SqlCeCommand.Error(e, sql);
            }
            finally
            {
                batch?.Rollback();
                foreach (var cmd in commands.Values) cmd.Dispose();
                if (opened) connection.Close();
            }
        }

        // The table's columns that the source holds, without the identity column.
        List<Column> Columns(string[] sourceNames)
        {
            var columns = new List<Column>();
            var seen = new HashSet<string>();
            bool found = false;
            using (var cmd = connection.Inner.CreateCommand())
            {
                cmd.CommandText = "SELECT name, type, dflt_value, pk, (SELECT sql FROM sqlite_master WHERE type = 'table' AND name = @t COLLATE NOCASE) " +
                    "FROM pragma_table_info(@t)";
                cmd.Parameters.Add(new SqliteParameter("@t", DestinationTableName));
                using (var r = cmd.ExecuteReader())
                {
                    while (r.Read())
                    {
                        found = true;
                        string name = r.GetString(0);
                        bool identity = Convert.ToInt64(r.GetValue(3)) == 1 && r.GetString(4).IndexOf("AUTOINCREMENT", StringComparison.OrdinalIgnoreCase) >= 0;
                        int source = Array.FindIndex(sourceNames, n => string.Equals(n, name, StringComparison.OrdinalIgnoreCase));
                        if (source >= 0) seen.Add(sourceNames[source]);
                        if (identity || source < 0) continue;
                        SqlCeValues.ClrType(r.IsDBNull(1) ? "" : r.GetString(1), out int scale);
                        columns.Add(new Column { Name = name, Source = source, Scale = scale, HasDefault = !r.IsDBNull(2) });
                    }
                }
            }
            if (!found) throw new SqlCeException("The specified table does not exist. [ " + DestinationTableName + " ]", 25070);
            var missing = sourceNames.Where(n => !seen.Contains(n)).ToList();
            if (missing.Count > 0)
                throw new SqlCeException("The column name is not valid. [ Table = " + DestinationTableName + ", Column = " + missing[0] + " ]", 25503);
            return columns;
        }

        public void Close()
        {
            if (ownsConnection) connection.Close();
        }

        public void Dispose() => Close();
    }
}
