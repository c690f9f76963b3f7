// Stand-in for SQL Server Compact's SqlCeTransaction: a SQLite transaction on the connection's file.
using System.Data.Common;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    public sealed class SqlCeTransaction : DbTransaction
    {
        SqlCeConnection connection;
        readonly IsolationLevel isolationLevel;
        internal SqliteTransaction Inner;

        internal SqlCeTransaction(SqlCeConnection connection, SqliteTransaction inner, IsolationLevel isolationLevel)
        {
            this.connection = connection;
            Inner = inner;
            this.isolationLevel = isolationLevel;
        }

        public new SqlCeConnection Connection => connection;

        protected override DbConnection DbConnection => connection;

        public override IsolationLevel IsolationLevel => isolationLevel;

        /// <summary>
        /// The real SqlCeTransaction also offers Commit(CommitMode), which chooses when changes are
        /// flushed to the file. This stub has only the parameterless Commit.
        /// </summary>
        public override void Commit()
        {
            if (connection == null) throw new InvalidOperationException("The transaction has already been committed or rolled back.");
            Inner.Commit();
            End();
        }

        public override void Rollback()
        {
            if (connection == null) throw new InvalidOperationException("The transaction has already been committed or rolled back.");
            Inner.Rollback();
            End();
        }

        void End()
        {
            connection.ActiveTransaction = null;
            connection = null;
            Inner.Dispose();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && connection != null) Rollback();
            base.Dispose(disposing);
        }
    }
}
