// Stand-in for SQL Server Compact's SqlCeException: the error a command, a connection or the engine
// reports, carrying SQL CE's native error number where one is known.
using System.Data.Common;

namespace System.Data.SqlServerCe
{
    [Serializable]
    public class SqlCeException : DbException
    {
        public SqlCeException(string message, int nativeError) : base(message) { NativeError = nativeError; }

        public SqlCeException(string message, int nativeError, Exception inner) : base(message, inner) { NativeError = nativeError; }

        public int NativeError { get; }
    }
}
