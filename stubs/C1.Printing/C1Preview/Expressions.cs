// Stand-in helper for ComponentOne's C1.C1Preview data binding (not available here): fills the
// "<%# ... %>" and "<%= ... %>" parts of texts from the record being printed: a field ([Name],
// Name, Fields!Name.Value), an aggregate of the document's DataSchema by its name, or a literal.
// An expression it cannot read prints as "#Error".
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.Linq;
using System.Text.RegularExpressions;
using C1.C1Preview.DataBinding;

namespace C1.C1Preview
{
    internal static class Expressions
    {
        /// <summary>Where a bound row prints: the binding, the records it covers, the current one.</summary>
        internal sealed class Scope
        {
            public DataBinding.DataBinding Binding;
            public DataTable Table;
            public List<DataRow> Rows;
            public List<DataRow> Cumulative;
            public DataRow Current;
            public Scope Parent;
        }

        static readonly Regex Tag = new Regex(@"<%[#=]?(.*?)%>", RegexOptions.Singleline);

        public static string Expand(string text, Scope scope, DataSchema schema)
        {
            if (string.IsNullOrEmpty(text) || text.IndexOf("<%", StringComparison.Ordinal) < 0) return text;
            return Tag.Replace(text, m => Format(Evaluate(m.Groups[1].Value, scope, schema)));
        }

        static string Format(object value)
        {
            if (value == null || value is DBNull) return "";
            return Convert.ToString(value, CultureInfo.CurrentCulture);
        }

        static DataTable TableOf(object source)
        {
            switch (source)
            {
                case DataBinding.DataSet set: return set.Table;
                case DataTable table: return table;
                case DataView view: return view.ToTable();
                default: return null;
            }
        }

        /// <summary>The scopes a bound group prints in: one per record, or one per group of
        /// records with the same grouping values.</summary>
        public static IEnumerable<Scope> Scopes(DataBinding.DataBinding binding, Scope parent, DataSchema schema)
        {
            DataTable table = TableOf(binding.DataSource);
            if (table == null) yield break;
            Scope outer = parent;
            while (outer != null && outer.Table != table) outer = outer.Parent;
            List<DataRow> rows = outer != null ? outer.Rows : table.Rows.Cast<DataRow>().ToList();
            if (binding.Grouping.Expressions.Count > 0)
            {
                var groups = new List<List<DataRow>>();
                var byKey = new Dictionary<string, List<DataRow>>();
                foreach (DataRow row in rows)
                {
                    var probe = new Scope { Table = table, Current = row };
                    string key = string.Join("\u0001", binding.Grouping.Expressions.Select(e => Format(Evaluate(e, probe, schema))));
                    if (!byKey.TryGetValue(key, out List<DataRow> list)) { byKey[key] = list = new List<DataRow>(); groups.Add(list); }
                    list.Add(row);
                }
                var cumulative = new List<DataRow>();
                foreach (List<DataRow> group in groups)
                {
                    cumulative.AddRange(group);
                    yield return new Scope { Binding = binding, Table = table, Rows = group, Cumulative = new List<DataRow>(cumulative), Current = group[0], Parent = parent };
                }
            }
            else
            {
                var cumulative = new List<DataRow>();
                foreach (DataRow row in rows)
                {
                    cumulative.Add(row);
                    yield return new Scope { Binding = binding, Table = table, Rows = new List<DataRow> { row }, Cumulative = new List<DataRow>(cumulative), Current = row, Parent = parent };
                }
            }
        }

        static readonly Regex Bracketed = new Regex(@"^\[(.+)\]$");
        static readonly Regex FieldsBang = new Regex(@"^Fields!\[?(.+?)\]?\.Value$", RegexOptions.IgnoreCase);
        static readonly Regex FieldsCall = new Regex(@"^Fields\(""(.+)""\)\.Value$", RegexOptions.IgnoreCase);
        static readonly Regex AggregatesBang = new Regex(@"^Aggregates!\[?(.+?)\]?\.Value$", RegexOptions.IgnoreCase);

        /// <summary>
        /// This stub reads only a few forms, in this order: an Aggregates!Name.Value reference; a
        /// field written as [Name], Fields!Name.Value or Fields("Name").Value; a bare aggregate or
        /// column name; a quoted literal; and an invariant-culture number. Anything else, such as
        /// arithmetic or a function call, gives the text "#Error", whereas C1Preview evaluates
        /// expressions with its script engine.
        /// </summary>
        public static object Evaluate(string expression, Scope scope, DataSchema schema)
        {
            string e = expression.Trim();
            if (e.StartsWith("=")) e = e.Substring(1).Trim();
            Match m;
            if ((m = AggregatesBang.Match(e)).Success) return AggregateValue(m.Groups[1].Value, scope, schema);
            if ((m = Bracketed.Match(e)).Success || (m = FieldsBang.Match(e)).Success || (m = FieldsCall.Match(e)).Success)
                return Field(m.Groups[1].Value, scope);
            Aggregate aggregate = schema?.Aggregates.FirstOrDefault(a => string.Equals(a.Name, e, StringComparison.OrdinalIgnoreCase));
            if (aggregate != null) return AggregateValue(aggregate.Name, scope, schema);
            if (scope?.Current != null && scope.Current.Table.Columns.Contains(e)) return scope.Current[e];
            if (e.Length >= 2 && (e[0] == '\'' || e[0] == '"') && e[e.Length - 1] == e[0]) return e.Substring(1, e.Length - 2);
            if (decimal.TryParse(e, NumberStyles.Number, CultureInfo.InvariantCulture, out decimal number)) return number;
            return "#Error";
        }

        static object Field(string name, Scope scope)
        {
            if (scope?.Current == null || !scope.Current.Table.Columns.Contains(name)) return "#Error";
            return scope.Current[name];
        }

        static object AggregateValue(string name, Scope scope, DataSchema schema)
        {
            Aggregate a = schema?.Aggregates.FirstOrDefault(x => string.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase));
            if (a == null) return "#Error";
            Scope s = scope;
            while (s != null && s.Binding != a.DataBinding) s = s.Parent;
            List<DataRow> rows;
            if (s != null) rows = a.Running == RunningEnum.Cumulative ? s.Cumulative : s.Rows;
            else
            {
                DataTable table = TableOf(a.DataBinding?.DataSource);
                if (table == null) return "#Error";
                rows = table.Rows.Cast<DataRow>().ToList();
            }
            var values = new List<decimal>();
            foreach (DataRow row in rows)
            {
                object v = Evaluate(a.Expression, new Scope { Table = row.Table, Current = row }, null);
                if (v == null || v is DBNull) continue;
                if (v is string text && !decimal.TryParse(text, NumberStyles.Any, CultureInfo.CurrentCulture, out _)) return "#Error";
                values.Add(Convert.ToDecimal(v, CultureInfo.CurrentCulture));
            }
            switch (a.Func)
            {
                case AggregateFuncEnum.Count: return values.Count;
                case AggregateFuncEnum.Avg: return values.Count == 0 ? 0m : values.Average();
                case AggregateFuncEnum.Min: return values.Count == 0 ? 0m : values.Min();
                case AggregateFuncEnum.Max: return values.Count == 0 ? 0m : values.Max();
                default: return values.Sum();
            }
        }
    }
}
