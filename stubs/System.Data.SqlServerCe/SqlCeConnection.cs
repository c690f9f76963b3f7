// Stand-in for SQL Server Compact's SqlCeConnection, over a SQLite file opened with Mono.Data.Sqlite.
//
// Connection string: "Data Source" names the file (the .sdf is a SQLite database); every other
// keyword (Password, Pooling, Max Pool Size, Persist Security Info...) is accepted and ignored. The
// password in particular is not used: the file is not encrypted, and any password opens it.
//
// Paths: a Windows path is read the way Mono reads it under MONO_IOMAP=all, so that this class and
// the programs' own File/Directory calls see the same file: a drive letter is dropped, backslashes
// become slashes, and each folder and file name is matched without regard to case when the exact
// name doesn't exist. So "C:\Data\C001\MyDatabase.sdf" is the file /data/c001/mydatabase.sdf,
// /Data/C001/MyDatabase.sdf or any other casing of it that exists. A relative path is taken from the
// current folder. As with SQL CE, opening fails when the folder or the file is missing.
using System;
using System.Collections.Concurrent;
using System.Data.Common;
using System.IO;
using System.Linq;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    public sealed class SqlCeConnection : DbConnection
    {
        string connectionString = "";
        string dataSource = "";
        ConnectionState state = ConnectionState.Closed;
        internal SqliteConnection Inner;
        internal SqlCeTransaction ActiveTransaction;

        public SqlCeConnection() { }

        public SqlCeConnection(string connectionString) { ConnectionString = connectionString; }

        public override string ConnectionString
        {
            get { return connectionString; }
            set
            {
                if (state != ConnectionState.Closed)
                    throw new InvalidOperationException("The connection string can't be changed while the connection is open.");
                connectionString = value ?? "";
                dataSource = DataSourceOf(connectionString);
            }
        }

        internal static string DataSourceOf(string connectionString)
        {
            var builder = new DbConnectionStringBuilder { ConnectionString = connectionString ?? "" };
            foreach (string key in new[] { "Data Source", "DataSource" })
                if (builder.TryGetValue(key, out object v)) return Convert.ToString(v);
            return "";
        }

        public override string Database => dataSource;

        public override string DataSource => dataSource;

        public override string ServerVersion => Inner?.ServerVersion ?? "";

        public override ConnectionState State => state;

        public override int ConnectionTimeout => 0;

        public override void ChangeDatabase(string databaseName)
        {
            throw new NotSupportedException("A SQL CE connection has one database; open another file instead.");
        }

        public override void Open()
        {
            if (state == ConnectionState.Open)
                throw new InvalidOperationException("The connection is already open.");
            string path = SqlCePath.Map(dataSource);
            SqlCePath.CheckFolder(dataSource, path);
            if (!File.Exists(path))
                throw new SqlCeException("The database file cannot be found. Check the path to the database. [ Data Source = " + dataSource + " ]", 25046);
            Inner = SqlCePath.OpenSqlite(path);
            state = ConnectionState.Open;
            OnStateChange(new StateChangeEventArgs(ConnectionState.Closed, ConnectionState.Open));
        }

        public override void Close()
        {
            if (state == ConnectionState.Closed) return;
            if (ActiveTransaction != null) ActiveTransaction.Rollback();
            Inner.Close();
            Inner.Dispose();
            Inner = null;
            state = ConnectionState.Closed;
            OnStateChange(new StateChangeEventArgs(ConnectionState.Open, ConnectionState.Closed));
        }

        public new SqlCeTransaction BeginTransaction() => (SqlCeTransaction)BeginDbTransaction(IsolationLevel.ReadCommitted);

        public new SqlCeTransaction BeginTransaction(IsolationLevel isolationLevel) => (SqlCeTransaction)BeginDbTransaction(isolationLevel);

        protected override DbTransaction BeginDbTransaction(IsolationLevel isolationLevel)
        {
            if (state != ConnectionState.Open)
                throw new InvalidOperationException("BeginTransaction requires an open and available Connection.");
            if (ActiveTransaction != null)
                throw new InvalidOperationException("The connection already has a transaction; SQL CE allows one at a time here.");
            // A write lock is taken at once, so two connections never both wait to upgrade a read lock.
            ActiveTransaction = new SqlCeTransaction(this, Inner.BeginTransaction(IsolationLevel.Serializable), isolationLevel);
            return ActiveTransaction;
        }

        public new SqlCeCommand CreateCommand() => new SqlCeCommand { Connection = this };

        protected override DbCommand CreateDbCommand() => CreateCommand();

        protected override void Dispose(bool disposing)
        {
            if (disposing) Close();
            base.Dispose(disposing);
        }
    }

    /// <summary>Maps a Data Source to a file of this machine and opens it with SQLite.</summary>
    internal static class SqlCePath
    {
        static readonly ConcurrentDictionary<string, string> mapped = new ConcurrentDictionary<string, string>();

        internal static string Map(string dataSource)
        {
            if (mapped.TryGetValue(dataSource, out string known) && File.Exists(known)) return known;
            string s = dataSource.Trim();
            if (s.Length >= 2 && s[1] == ':' && char.IsLetter(s[0])) s = s.Substring(2);
            s = Path.GetFullPath(s.Replace('\\', '/'));
            string path = MatchCase(s);
            if (File.Exists(path)) mapped[dataSource] = path;
            return path;
        }

        // Walks the path from the root and takes, for each name, the entry that exists with exactly that
        // name, else one that differs only in case, else the name as given.
        static string MatchCase(string fullPath)
        {
            string current = "/";
            foreach (string part in fullPath.Split(new[] { '/' }, StringSplitOptions.RemoveEmptyEntries))
            {
                string next = null;
                if (Directory.Exists(current))
                {
                    string[] names;
                    try { names = Directory.GetFileSystemEntries(current).Select(Path.GetFileName).ToArray(); }
                    catch (Exception) { names = new string[0]; }
                    next = names.FirstOrDefault(n => n == part)
                        ?? names.FirstOrDefault(n => string.Equals(n, part, StringComparison.OrdinalIgnoreCase));
                }
                current = Path.Combine(current, next ?? part);
            }
            return current;
        }

        internal static void CheckFolder(string dataSource, string path)
        {
            string folder = Path.GetDirectoryName(path);
            if (string.IsNullOrEmpty(dataSource) || !Directory.Exists(folder))
                throw new SqlCeException("The path is not valid. Check the directory for the database. [ Path = " + dataSource + " ]", 25009);
        }

        internal static SqliteConnection OpenSqlite(string path)
        {
            // "Journal Mode=Default" keeps Mono.Data.Sqlite from setting its own journal mode at each open.
            var builder = new DbConnectionStringBuilder { ["Data Source"] = path, ["Version"] = "3", ["Pooling"] = "False", ["Journal Mode"] = "Default" };
            var connection = new SqliteConnection(builder.ConnectionString);
            SqlCeFunctions.EnsureRegistered();
            try
            {
                connection.Open();
                using (var pragma = connection.CreateCommand())
                {
                    // Readers don't hold up writers on other connections (SQL CE locks rows, not the file).
                    // (Set once, when the file is made; asking again while another connection reads would fail.)
                    pragma.CommandText = "PRAGMA journal_mode";
                    if (!"wal".Equals(pragma.ExecuteScalar() as string, StringComparison.OrdinalIgnoreCase))
                    {
                        pragma.CommandText = "PRAGMA journal_mode=WAL";
                        pragma.ExecuteNonQuery();
                    }
                }
            }
            catch (SqliteException e)
            {
                connection.Dispose();
                throw new SqlCeException(e.Message, 25017, e);
            }
            return connection;
        }
    }
}
