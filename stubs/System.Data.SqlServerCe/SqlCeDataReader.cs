// Stand-in for SQL Server Compact's SqlCeDataReader, over a Mono.Data.Sqlite reader. LINQ to SQL
// looks this type up by name in the connection's module and its materialiser calls the typed
// getters (GetInt64, GetDecimal, GetDateTime...), so each getter converts the stored value (see
// SqlCeValues) to the type asked for. GetValue and GetFieldType give each column the .NET type of its
// declared SQL CE type; a computed column has the type of its stored value.
using System.Collections;
using System.Data.Common;
using System.Linq.Expressions;
using System.Reflection;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    public sealed class SqlCeDataReader : DbDataReader
    {
        // The storage class (1 integer, 2 real, 3 text, 4 blob, 5 null) of a column in the current row.
        // Mono.Data.Sqlite's GetValue converts by declared type and fails on text it can't parse as a
        // date, so the raw value is read by its storage class instead.
        static readonly Func<SqliteDataReader, int, int> storageClass = MakeStorageClass();

        readonly SqliteCommand command;
        readonly SqliteDataReader inner;
        readonly SqlCeConnection connection;
        readonly CommandBehavior behavior;
        Type[] types;
        int[] scales;
        bool closed;

        internal SqlCeDataReader(SqliteCommand command, SqliteDataReader inner, SqlCeConnection connection, CommandBehavior behavior)
        {
            this.command = command;
            this.inner = inner;
            this.connection = connection;
            this.behavior = behavior;
            Describe();
        }

        static Func<SqliteDataReader, int, int> MakeStorageClass()
        {
            var method = typeof(SqliteDataReader).GetMethod("GetSQLiteType", BindingFlags.Instance | BindingFlags.NonPublic);
            if (method == null) return null;
            var reader = Expression.Parameter(typeof(SqliteDataReader));
            var index = Expression.Parameter(typeof(int));
            var affinity = Expression.Field(Expression.Call(reader, method, index), "Affinity");
            return Expression.Lambda<Func<SqliteDataReader, int, int>>(Expression.Convert(affinity, typeof(int)), reader, index).Compile();
        }

        void Describe()
        {
            int n = inner.FieldCount;
            types = new Type[n];
            scales = new int[n];
            for (int i = 0; i < n; i++)
            {
                types[i] = SqlCeValues.ClrType(inner.GetDataTypeName(i), out scales[i]);
            }
        }

        object Raw(int i)
        {
            if (storageClass == null) return inner.GetValue(i);
            switch (storageClass(inner, i))
            {
                case 1: return inner.GetInt64(i);
                case 2: return inner.GetDouble(i);
                case 3: return inner.GetString(i);
                case 4:
                    long length = inner.GetBytes(i, 0, null, 0, 0);
                    var bytes = new byte[length];
                    if (length > 0) inner.GetBytes(i, 0, bytes, 0, (int)length);
                    return bytes;
                default: return DBNull.Value;
            }
        }

        object Read(int i, Type type)
        {
            object raw = Raw(i);
            if (raw is DBNull) throw new InvalidCastException("Data is Null. This method or property cannot be called on Null values.");
            return SqlCeValues.FromStorage(raw, type, type == typeof(decimal) ? scales[i] : -1);
        }

        public override bool Read() => inner.Read();

        public override bool NextResult()
        {
            bool more = inner.NextResult();
            if (more) Describe();
            return more;
        }

        public override int FieldCount => inner.FieldCount;

        public override int VisibleFieldCount => inner.FieldCount;

        public override bool HasRows => inner.HasRows;

        public override bool IsClosed => closed;

        public override int RecordsAffected => inner.RecordsAffected;

        public override int Depth => 0;

        public override string GetName(int ordinal) => inner.GetName(ordinal);

        public override int GetOrdinal(string name)
        {
            int n = inner.FieldCount;
            for (int i = 0; i < n; i++) if (inner.GetName(i) == name) return i;
            for (int i = 0; i < n; i++) if (string.Equals(inner.GetName(i), name, StringComparison.OrdinalIgnoreCase)) return i;
            throw new IndexOutOfRangeException(name);
        }

        public override Type GetFieldType(int ordinal)
        {
            if (types[ordinal] != null) return types[ordinal];
            // A computed column: the storage class of the row at hand (the first row before Read).
            switch (storageClass == null ? 0 : storageClass(inner, ordinal))
            {
                case 1: return typeof(long);
                case 2: return typeof(double);
                case 3: return typeof(string);
                case 4: return typeof(byte[]);
                // A NULL in that row, or no row at all, gives object here, whereas SQL CE reports
                // a computed column's one result type whatever the row holds.
                default: return typeof(object);
            }
        }

        public override string GetDataTypeName(int ordinal)
        {
            string declared = inner.GetDataTypeName(ordinal);
            if (declared.StartsWith("Real", StringComparison.OrdinalIgnoreCase) && declared.Length > 4 && declared[4] != '(')
                return declared.Substring(4);
            return string.IsNullOrEmpty(declared) ? GetFieldType(ordinal).Name : declared;
        }

        public override object GetValue(int ordinal)
        {
            object raw = Raw(ordinal);
            return SqlCeValues.FromStorage(raw, types[ordinal], scales[ordinal]);
        }

        public override int GetValues(object[] values)
        {
            int n = Math.Min(values.Length, FieldCount);
            for (int i = 0; i < n; i++) values[i] = GetValue(i);
            return n;
        }

        public override object this[int ordinal] => GetValue(ordinal);

        public override object this[string name] => GetValue(GetOrdinal(name));

        public override bool IsDBNull(int ordinal) => Raw(ordinal) is DBNull;

        public override bool GetBoolean(int ordinal) => (bool)Read(ordinal, typeof(bool));

        public override byte GetByte(int ordinal) => (byte)Read(ordinal, typeof(byte));

        public override char GetChar(int ordinal) => (char)Read(ordinal, typeof(char));

        public override DateTime GetDateTime(int ordinal) => (DateTime)Read(ordinal, typeof(DateTime));

        public override decimal GetDecimal(int ordinal) => (decimal)Read(ordinal, typeof(decimal));

        public override double GetDouble(int ordinal) => (double)Read(ordinal, typeof(double));

        public override float GetFloat(int ordinal) => (float)Read(ordinal, typeof(float));

        public override Guid GetGuid(int ordinal) => (Guid)Read(ordinal, typeof(Guid));

        public override short GetInt16(int ordinal) => (short)Read(ordinal, typeof(short));

        public override int GetInt32(int ordinal) => (int)Read(ordinal, typeof(int));

        public override long GetInt64(int ordinal) => (long)Read(ordinal, typeof(long));

        public override string GetString(int ordinal) => (string)Read(ordinal, typeof(string));

        public override long GetBytes(int ordinal, long dataOffset, byte[] buffer, int bufferOffset, int length)
        {
            var data = (byte[])Read(ordinal, typeof(byte[]));
            if (buffer == null) return data.Length;
            long count = Math.Max(0, Math.Min(length, data.Length - dataOffset));
            Array.Copy(data, dataOffset, buffer, bufferOffset, count);
            return count;
        }

        public override long GetChars(int ordinal, long dataOffset, char[] buffer, int bufferOffset, int length)
        {
            string data = GetString(ordinal);
            if (buffer == null) return data.Length;
            int count = (int)Math.Max(0, Math.Min(length, data.Length - dataOffset));
            data.CopyTo((int)dataOffset, buffer, bufferOffset, count);
            return count;
        }

        public override IEnumerator GetEnumerator() => new DbEnumerator(this, (behavior & CommandBehavior.CloseConnection) != 0);

        public override DataTable GetSchemaTable()
        {
            var table = new DataTable("SchemaTable");
            table.Columns.Add("ColumnName", typeof(string));
            table.Columns.Add("ColumnOrdinal", typeof(int));
            table.Columns.Add("ColumnSize", typeof(int));
            table.Columns.Add("NumericPrecision", typeof(short));
            table.Columns.Add("NumericScale", typeof(short));
            table.Columns.Add("DataType", typeof(Type));
            table.Columns.Add("ProviderType", typeof(int));
            table.Columns.Add("IsLong", typeof(bool));
            table.Columns.Add("AllowDBNull", typeof(bool));
            table.Columns.Add("IsReadOnly", typeof(bool));
            table.Columns.Add("IsRowVersion", typeof(bool));
            table.Columns.Add("IsUnique", typeof(bool));
            table.Columns.Add("IsKey", typeof(bool));
            table.Columns.Add("IsAutoIncrement", typeof(bool));
            table.Columns.Add("BaseSchemaName", typeof(string));
            table.Columns.Add("BaseCatalogName", typeof(string));
            table.Columns.Add("BaseTableName", typeof(string));
            table.Columns.Add("BaseColumnName", typeof(string));
            for (int i = 0; i < FieldCount; i++)
            {
                string name = GetName(i);
                // Only the name, ordinal, scale and type come from the result. Column size is
                // always -1 and precision null, every column allows nulls, no column is key,
                // unique, read-only, row version or identity, and no base table is named. SQL CE
                // fills these from the table's metadata.
                table.Rows.Add(name, i, -1, DBNull.Value, scales[i] >= 0 ? (object)(short)scales[i] : DBNull.Value,
                    GetFieldType(i), 0, false, true, false, false, false, false, false, DBNull.Value, DBNull.Value, DBNull.Value, name);
            }
            return table;
        }

        public override void Close()
        {
            if (closed) return;
            closed = true;
            inner.Close();
            command.Dispose();
            if ((behavior & CommandBehavior.CloseConnection) != 0) connection.Close();
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) Close();
            base.Dispose(disposing);
        }
    }
}
