// Stand-in for SQL Server Compact's SqlCeCommand. The T-SQL text (SQL CE's dialect, as LINQ to SQL
// and the programs write it) is translated to SQLite by SqlCeTranslator, then run on the
// connection's SQLite file with the parameters' values stored as SqlCeValues describes.
using System.ComponentModel;
using System.Data.Common;
using System.Linq;
using System.Text;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    public sealed class SqlCeCommand : DbCommand
    {
        readonly SqlCeParameterCollection parameters = new SqlCeParameterCollection();
        string commandText = "";

        public SqlCeCommand() { }

        public SqlCeCommand(string commandText) { CommandText = commandText; }

        public SqlCeCommand(string commandText, SqlCeConnection connection) { CommandText = commandText; Connection = connection; }

        public SqlCeCommand(string commandText, SqlCeConnection connection, SqlCeTransaction transaction)
            : this(commandText, connection) { Transaction = transaction; }

        public override string CommandText { get => commandText; set => commandText = value ?? ""; }

        public override int CommandTimeout { get; set; } = 30;

        public override CommandType CommandType { get; set; } = CommandType.Text;

        public new SqlCeConnection Connection { get; set; }

        protected override DbConnection DbConnection { get => Connection; set => Connection = (SqlCeConnection)value; }

        public new SqlCeParameterCollection Parameters => parameters;

        protected override DbParameterCollection DbParameterCollection => parameters;

        public new SqlCeTransaction Transaction { get; set; }

        protected override DbTransaction DbTransaction { get => Transaction; set => Transaction = (SqlCeTransaction)value; }

        [Browsable(false)]
        public override bool DesignTimeVisible { get; set; }

        public override UpdateRowSource UpdatedRowSource { get; set; }

        public override void Cancel() { }

        /// <summary>
        /// This stub's Prepare does nothing, unlike SQL CE, which compiles the command on the data
        /// source. Here each execution translates the text again and builds new SQLite commands.
        /// </summary>
        public override void Prepare() { }

        public new SqlCeParameter CreateParameter() => new SqlCeParameter();

        protected override DbParameter CreateDbParameter() => CreateParameter();

        public override int ExecuteNonQuery()
        {
            var plan = Translate();
            int total = 0;
            foreach (var step in plan.Steps)
                total += Run(step, (cmd) => cmd.ExecuteNonQuery());
            return total;
        }

        public override object ExecuteScalar()
        {
            using (var reader = ExecuteReader())
                return reader.Read() ? reader.GetValue(0) : null;
        }

        public new SqlCeDataReader ExecuteReader() => ExecuteReader(CommandBehavior.Default);

        public new SqlCeDataReader ExecuteReader(CommandBehavior behavior) => (SqlCeDataReader)ExecuteDbDataReader(behavior);

        protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior)
        {
            var plan = Translate();
            for (int i = 0; i < plan.Steps.Count - 1; i++)
                Run(plan.Steps[i], (cmd) => cmd.ExecuteNonQuery());
            var last = plan.Steps.Count > 0 ? plan.Steps[plan.Steps.Count - 1] : new SqlCeStep("SELECT NULL WHERE 0");
            if (last.Special != null)
            {
                Run(last, null);
                last = new SqlCeStep("SELECT NULL WHERE 0");
            }
            var sqlite = Create(last.Sql);
            try
            {
                return new SqlCeDataReader(sqlite, sqlite.ExecuteReader(), Connection, behavior);
            }
            catch (SqliteException e)
            {
                sqlite.Dispose();
                throw Error(e, last.Sql);
            }
        }

        SqlCePlan Translate()
        {
            if (Connection == null || Connection.State != ConnectionState.Open)
                throw new InvalidOperationException("The command needs an open and available Connection. The connection's current state is " +
                    (Connection == null ? "missing" : Connection.State.ToString()) + ".");
            if (CommandType == CommandType.StoredProcedure)
                throw new NotSupportedException("SQL CE has no stored procedures.");
            // This stub turns TableDirect into a plain SELECT of every column of the named table,
            // whereas SQL CE opens the base table itself.
            string text = CommandType == CommandType.TableDirect ? "SELECT * FROM [" + commandText + "]" : commandText;
            return SqlCeTranslator.Translate(text, ParameterKinds());
        }

        // How each parameter's value is typed, which decides whether + adds or joins text.
        string ParameterKinds()
        {
            if (parameters.Count == 0) return "";
            var sb = new StringBuilder();
            foreach (SqlCeParameter p in parameters)
            {
                object v = p.Value;
                char kind = v is string || v is char ? 's' : v is DateTime ? 'd' : v == null || v is DBNull ? 'u' : 'n';
                sb.Append(p.SqlName.ToLowerInvariant()).Append('=').Append(kind).Append(';');
            }
            return sb.ToString();
        }

        int Run(SqlCeStep step, Func<SqliteCommand, int> execute)
        {
            if (step.Special != null)
            {
                try { return step.Special(Connection); }
                catch (SqliteException e) { throw Error(e, commandText); }
            }
            using (var sqlite = Create(step.Sql))
            {
                try { return execute(sqlite); }
                catch (SqliteException e) { throw Error(e, step.Sql); }
            }
        }

        SqliteCommand Create(string sql)
        {
            var sqlite = Connection.Inner.CreateCommand();
            sqlite.CommandText = sql;
            sqlite.CommandTimeout = CommandTimeout > 0 ? CommandTimeout : 30;
            if (Connection.ActiveTransaction != null) sqlite.Transaction = Connection.ActiveTransaction.Inner;
            foreach (SqlCeParameter p in parameters)
                sqlite.Parameters.Add(new SqliteParameter(p.SqlName, p.StorageValue()));
            return sqlite;
        }

        internal static SqlCeException Error(SqliteException e, string sql)
        {
            return new SqlCeException(e.Message + " [ " + sql.Trim() + " ]", 25501, e);
        }
    }
}
