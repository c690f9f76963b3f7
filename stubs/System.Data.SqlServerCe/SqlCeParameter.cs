// Stand-in for SQL Server Compact's SqlCeParameter and SqlCeParameterCollection. LINQ to SQL sets
// SqlDbType, Precision and Scale by reflection; a decimal whose Scale was set is rounded to it when
// it is stored, as SQL CE rounds a value to its column's scale.
using System.Collections;
using System.Collections.Generic;
using System.Data.Common;

namespace System.Data.SqlServerCe
{
    public sealed class SqlCeParameter : DbParameter
    {
        string name = "";
        byte scale;
        SqlDbType? sqlDbType;
        DbType? dbType;

        public SqlCeParameter() { }

        public SqlCeParameter(string name, object value) { ParameterName = name; Value = value; }

        public SqlCeParameter(string name, SqlDbType type) { ParameterName = name; SqlDbType = type; }

        public override string ParameterName { get => name; set => name = value ?? ""; }

        public override object Value { get; set; }

        /// <summary>
        /// SqlDbType and DbType live in separate fields with fixed defaults of NVarChar and String.
        /// Setting one leaves the other as it was, and neither follows Value. The real
        /// SqlCeParameter keeps the two in step, and it infers them from Value when neither is set.
        /// </summary>
        public SqlDbType SqlDbType
        {
            get => sqlDbType ?? SqlDbType.NVarChar;
            set => sqlDbType = value;
        }

        public override DbType DbType
        {
            get => dbType ?? DbType.String;
            set => dbType = value;
        }

        public override byte Precision { get; set; }

        public override byte Scale
        {
            get => scale;
            set { scale = value; ScaleSet = true; }
        }

        internal bool ScaleSet { get; private set; }

        public override ParameterDirection Direction { get; set; } = ParameterDirection.Input;

        public override bool IsNullable { get; set; }

        public override int Size { get; set; }

        public override string SourceColumn { get; set; } = "";

        public override bool SourceColumnNullMapping { get; set; }

        public override DataRowVersion SourceVersion { get; set; } = DataRowVersion.Current;

        public override void ResetDbType() { dbType = null; sqlDbType = null; }

        /// <summary>The value as SQLite stores it.</summary>
        internal object StorageValue()
        {
            object v = Value;
            if (v is decimal && ScaleSet) return SqlCeValues.ToStorage(v, scale);
            return SqlCeValues.ToStorage(v, -1);
        }

        /// <summary>The name as it stands in the SQL text (with its @).</summary>
        internal string SqlName => name.Length > 0 && (name[0] == '@' || name[0] == ':' || name[0] == '$') ? name : "@" + name;
    }

    public sealed class SqlCeParameterCollection : DbParameterCollection
    {
        readonly List<SqlCeParameter> items = new List<SqlCeParameter>();

        internal SqlCeParameterCollection() { }

        public new SqlCeParameter this[int index] { get => items[index]; set => items[index] = value; }

        public new SqlCeParameter this[string name] { get => items[Find(name)]; set => items[Find(name)] = value; }

        public SqlCeParameter Add(SqlCeParameter parameter) { items.Add(parameter); return parameter; }

        public SqlCeParameter Add(string name, SqlDbType type) => Add(new SqlCeParameter(name, type));

        public SqlCeParameter Add(string name, SqlDbType type, int size) => Add(new SqlCeParameter(name, type) { Size = size });

        public SqlCeParameter AddWithValue(string name, object value) => Add(new SqlCeParameter(name, value));

        public override int Add(object value) { items.Add((SqlCeParameter)value); return items.Count - 1; }

        public override void AddRange(Array values) { foreach (object v in values) Add(v); }

        public override void Clear() => items.Clear();

        public override bool Contains(object value) => items.Contains(value as SqlCeParameter);

        public override bool Contains(string value) => IndexOf(value) >= 0;

        public override void CopyTo(Array array, int index) => ((ICollection)items).CopyTo(array, index);

        public override int Count => items.Count;

        public override IEnumerator GetEnumerator() => items.GetEnumerator();

        protected override DbParameter GetParameter(int index) => items[index];

        protected override DbParameter GetParameter(string parameterName) => items[Find(parameterName)];

        public override int IndexOf(object value) => items.IndexOf(value as SqlCeParameter);

        public override int IndexOf(string parameterName)
        {
            string wanted = parameterName.TrimStart('@');
            return items.FindIndex(p => string.Equals(p.ParameterName.TrimStart('@'), wanted, StringComparison.OrdinalIgnoreCase));
        }

        int Find(string parameterName)
        {
            int i = IndexOf(parameterName);
            if (i < 0) throw new IndexOutOfRangeException("No parameter named " + parameterName + ".");
            return i;
        }

        public override void Insert(int index, object value) => items.Insert(index, (SqlCeParameter)value);

        public override bool IsFixedSize => false;

        public override bool IsReadOnly => false;

        public override bool IsSynchronized => false;

        public override void Remove(object value) => items.Remove((SqlCeParameter)value);

        public override void RemoveAt(int index) => items.RemoveAt(index);

        public override void RemoveAt(string parameterName) => items.RemoveAt(Find(parameterName));

        protected override void SetParameter(int index, DbParameter value) => items[index] = (SqlCeParameter)value;

        protected override void SetParameter(string parameterName, DbParameter value) => items[Find(parameterName)] = (SqlCeParameter)value;

        public override object SyncRoot => items;
    }
}
