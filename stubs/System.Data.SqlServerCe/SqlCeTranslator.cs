// Stand-in for SQL Server Compact's query processor: translates the T-SQL that LINQ to SQL (in its
// SqlCE mode) and the programs send into SQLite. What is translated:
//   SELECT TOP (n) / TOP n                -> LIMIT n at the end of that SELECT
//   OUTER APPLY (q) AS [t]                -> each [t].[c] becomes (SELECT [t].[c] FROM (q) AS [t]);
//   CROSS APPLY (q) AS [t]                   CROSS APPLY also keeps only rows where EXISTS (q)
//   @@IDENTITY                            -> last_insert_rowid()
//   IDENT_CURRENT('t')                    -> the table's last identity (sqlite_sequence)
//   CONVERT(type, x[, style]), CAST(x AS type) -> CAST to the SQLite storage of type (dates: TSQL_DATETIME,
//                                            bit: TSQL_BIT, which reads 'True'/'False')
//   ISNULL -> IFNULL, COUNT_BIG -> COUNT, SUBSTRING -> substr, LEFT/RIGHT -> TSQL_LEFT/TSQL_RIGHT;
//   DATEPART, DATEADD, DATEDIFF, DATENAME, YEAR, MONTH, DAY, GETDATE, LEN, DATALENGTH, CHARINDEX, NEWID
//                                         -> functions registered in SqlCeFunctions
//   a + b on text                         -> a || b (or TSQL_ADD(a, b) where only the values can tell)
//   WITH (NOLOCK) and other table hints -> dropped; N'text' -> 'text'; 'True'/'False' compared or assigned -> 1/0; date literals ('12/14/2026',
//   '2026-12-14') -> the stored date form; dbo. prefixes dropped; [brackets] kept (SQLite reads them)
//   CREATE TABLE: a column with IDENTITY -> INTEGER PRIMARY KEY AUTOINCREMENT (its PRIMARY KEY
//                 constraint dropped); text columns COLLATE NOCASE; decimal/numeric/money declared
//                 Real<type> so SQLite stores them as real (see SqlCeValues); INTEGER -> Int
//   ALTER TABLE t ADD a type, b type      -> one ALTER TABLE t ADD COLUMN per column
//   ALTER TABLE t ADD CONSTRAINT ...      -> nothing (foreign keys are not enforced here)
//   ALTER TABLE t ALTER COLUMN c [type] IDENTITY (seed, step) -> the next identity becomes seed
//                                            (SQLite still skips past ids that are in use)
//   ALTER TABLE t ALTER COLUMN c type [NULL] -> the table is rebuilt with the new column type
//   SET IDENTITY_INSERT t ON|OFF          -> nothing (SQLite takes explicit ids anyway)
//   DBCC CHECKIDENT (t, RESEED, n)        -> the next identity becomes n, as ALTER COLUMN ... IDENTITY (n, step)
//   INFORMATION_SCHEMA.COLUMNS            -> the columns of every table (TABLE_NAME, COLUMN_NAME), read
//                                            from sqlite_master and pragma_table_info
// Statements separated by ; run one after the other.
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    /// <summary>One statement to run: SQLite text, or an action that needs the live schema.</summary>
    internal sealed class SqlCeStep
    {
        internal readonly string Sql;
        internal readonly Func<SqlCeConnection, int> Special;
        internal SqlCeStep(string sql) { Sql = sql; }
        internal SqlCeStep(Func<SqlCeConnection, int> special) { Special = special; }
    }

    internal sealed class SqlCePlan
    {
        internal readonly List<SqlCeStep> Steps = new List<SqlCeStep>();
    }

    internal static class SqlCeTranslator
    {
        enum K { Word, Quoted, Str, Num, Param, Op, Group }

        sealed class Tok
        {
            public K Kind;
            public string Text;
            public List<Tok> Items;
            public Tok(K kind, string text) { Kind = kind; Text = text; }
            public Tok(List<Tok> items) { Kind = K.Group; Items = items; }
            public bool Is(string word) => Kind == K.Word && string.Equals(Text, word, StringComparison.OrdinalIgnoreCase);
            public bool IsOp(string op) => Kind == K.Op && Text == op;
            public bool IsName => Kind == K.Word || Kind == K.Quoted;
        }

        static readonly ConcurrentDictionary<string, SqlCePlan> cache = new ConcurrentDictionary<string, SqlCePlan>();

        /// <summary>Translates one command text; kinds tells how each parameter is typed
        /// ("@p0=s;" text, n number, d date, u null).</summary>
        internal static SqlCePlan Translate(string sql, string kinds)
        {
            string key = sql.Contains("+") ? sql + "\u0001" + kinds : sql;
            if (cache.TryGetValue(key, out SqlCePlan plan)) return plan;
            plan = new SqlCePlan();
            var paramKinds = new Dictionary<string, char>();
            foreach (string pair in kinds.Split(new[] { ';' }, StringSplitOptions.RemoveEmptyEntries))
                paramKinds[pair.Substring(0, pair.Length - 2)] = pair[pair.Length - 1];
            foreach (var statement in SplitStatements(Tokenize(sql)))
                TranslateStatement(statement, plan, paramKinds);
            if (cache.Count > 4000) cache.Clear();
            cache[key] = plan;
            return plan;
        }

        // ---------------------------------------------------------------- tokens

        static List<Tok> Tokenize(string sql)
        {
            int pos = 0;
            return Parse(sql, ref pos);
        }

        static List<Tok> Parse(string s, ref int i)
        {
            var list = new List<Tok>();
            while (i < s.Length)
            {
                char c = s[i];
                if (char.IsWhiteSpace(c)) { i++; continue; }
                if (c == '-' && i + 1 < s.Length && s[i + 1] == '-') { while (i < s.Length && s[i] != '\n') i++; continue; }
                if (c == '/' && i + 1 < s.Length && s[i + 1] == '*')
                {
                    int end = s.IndexOf("*/", i + 2, StringComparison.Ordinal);
                    i = end < 0 ? s.Length : end + 2;
                    continue;
                }
                if (c == '(') { i++; list.Add(new Tok(Parse(s, ref i))); continue; }
                if (c == ')') { i++; return list; }
                if (c == '[' || c == '"')
                {
                    char close = c == '[' ? ']' : '"';
                    var sb = new StringBuilder();
                    i++;
                    while (i < s.Length)
                    {
                        if (s[i] == close) { if (i + 1 < s.Length && s[i + 1] == close) { sb.Append(close); i += 2; continue; } i++; break; }
                        sb.Append(s[i++]);
                    }
                    list.Add(new Tok(K.Quoted, sb.ToString()));
                    continue;
                }
                if (c == '\'' || ((c == 'N' || c == 'n') && i + 1 < s.Length && s[i + 1] == '\''))
                {
                    if (c != '\'') i++;
                    var sb = new StringBuilder();
                    i++;
                    while (i < s.Length)
                    {
                        if (s[i] == '\'') { if (i + 1 < s.Length && s[i + 1] == '\'') { sb.Append('\''); i += 2; continue; } i++; break; }
                        sb.Append(s[i++]);
                    }
                    list.Add(new Tok(K.Str, sb.ToString()));
                    continue;
                }
                if (char.IsDigit(c) || (c == '.' && i + 1 < s.Length && char.IsDigit(s[i + 1])))
                {
                    int start = i;
                    if (c == '0' && i + 1 < s.Length && (s[i + 1] == 'x' || s[i + 1] == 'X'))
                    {
                        i += 2;
                        while (i < s.Length && Uri.IsHexDigit(s[i])) i++;
                        list.Add(new Tok(K.Num, "X'" + s.Substring(start + 2, i - start - 2) + "'"));
                        continue;
                    }
                    while (i < s.Length && (char.IsDigit(s[i]) || s[i] == '.')) i++;
                    if (i < s.Length && (s[i] == 'e' || s[i] == 'E') && i + 1 < s.Length &&
                        (char.IsDigit(s[i + 1]) || ((s[i + 1] == '+' || s[i + 1] == '-') && i + 2 < s.Length && char.IsDigit(s[i + 2]))))
                    {
                        i += 2;
                        while (i < s.Length && char.IsDigit(s[i])) i++;
                    }
                    list.Add(new Tok(K.Num, s.Substring(start, i - start)));
                    continue;
                }
                if (c == '@' || char.IsLetter(c) || c == '_' || c == '#')
                {
                    int start = i++;
                    while (i < s.Length && (char.IsLetterOrDigit(s[i]) || s[i] == '_' || s[i] == '#' || s[i] == '$' || s[i] == '@')) i++;
                    string word = s.Substring(start, i - start);
                    list.Add(new Tok(word.StartsWith("@") && !word.StartsWith("@@") ? K.Param : K.Word, word));
                    continue;
                }
                string two = i + 1 < s.Length ? s.Substring(i, 2) : "";
                if (two == "<=" || two == ">=" || two == "<>" || two == "!=" || two == "!<" || two == "!>" || two == "||")
                {
                    list.Add(new Tok(K.Op, two));
                    i += 2;
                    continue;
                }
                list.Add(new Tok(K.Op, c.ToString()));
                i++;
            }
            return list;
        }

        static string Emit(List<Tok> list)
        {
            var sb = new StringBuilder();
            Emit(list, sb);
            return sb.ToString();
        }

        static void Emit(List<Tok> list, StringBuilder sb)
        {
            Tok prev = null;
            foreach (var t in list)
            {
                bool space = prev != null && !prev.IsOp(".") && !t.IsOp(".") && !t.IsOp(",")
                    && !(t.Kind == K.Group && prev.Kind == K.Word && !IsKeyword(prev.Text));
                if (space) sb.Append(' ');
                switch (t.Kind)
                {
                    case K.Group: sb.Append('('); Emit(t.Items, sb); sb.Append(')'); break;
                    case K.Quoted: sb.Append('[').Append(t.Text).Append(']'); break;
                    case K.Str: sb.Append('\'').Append(t.Text.Replace("'", "''")).Append('\''); break;
                    case K.Word:
                        if (t.Text.IndexOf('#') >= 0 || t.Text.IndexOf('$') >= 0) sb.Append('[').Append(t.Text).Append(']');
                        else sb.Append(t.Text);
                        break;
                    default: sb.Append(t.Text); break;
                }
                prev = t;
            }
        }

        static readonly HashSet<string> keywords = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        {
            "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "AS", "ON", "BY", "ORDER", "GROUP", "HAVING", "WHEN", "THEN",
            "ELSE", "END", "LIKE", "IN", "IS", "BETWEEN", "ESCAPE", "DISTINCT", "LIMIT", "OFFSET", "UNION", "ALL",
            "EXCEPT", "INTERSECT", "JOIN", "LEFT", "RIGHT", "INNER", "OUTER", "CROSS", "FULL", "SET", "VALUES", "INTO",
            "INSERT", "UPDATE", "DELETE", "DESC", "ASC", "EXISTS", "TOP", "APPLY", "COLLATE", "CASE", "WITH", "TABLE",
            "CREATE", "ALTER", "DROP", "ADD", "COLUMN", "DEFAULT", "PRIMARY", "KEY", "CONSTRAINT", "REFERENCES"
        };

        static bool IsKeyword(string word) => keywords.Contains(word);

        static List<List<Tok>> SplitBy(List<Tok> list, Func<Tok, bool> separator)
        {
            var parts = new List<List<Tok>> { new List<Tok>() };
            foreach (var t in list)
            {
                if (separator(t)) parts.Add(new List<Tok>());
                else parts[parts.Count - 1].Add(t);
            }
            return parts;
        }

        static List<List<Tok>> SplitStatements(List<Tok> list) =>
            SplitBy(list, t => t.IsOp(";")).Where(s => s.Count > 0).ToList();

        static List<List<Tok>> SplitCommas(List<Tok> list) => SplitBy(list, t => t.IsOp(","));

        static List<Tok> Join(IEnumerable<List<Tok>> parts, Tok separator)
        {
            var list = new List<Tok>();
            foreach (var p in parts)
            {
                if (list.Count > 0) list.Add(separator);
                list.AddRange(p);
            }
            return list;
        }

        static Tok Word(string w) => new Tok(K.Word, w);

        static Tok Op(string o) => new Tok(K.Op, o);

        static Tok Group(params Tok[] items) => new Tok(items.ToList());

        static Tok Group(List<Tok> items) => new Tok(items);

        // ---------------------------------------------------------------- statements

        static void TranslateStatement(List<Tok> st, SqlCePlan plan, Dictionary<string, char> kinds)
        {
            if (st.Count >= 3 && st[0].Is("CREATE") && st[1].Is("TABLE"))
            {
                CreateTable(st, plan, kinds);
                return;
            }
            if (st.Count >= 4 && st[0].Is("ALTER") && st[1].Is("TABLE"))
            {
                AlterTable(st, plan, kinds);
                return;
            }
            // SQL Server Compact refuses an explicit value for an identity column unless
            // IDENTITY_INSERT is ON for that table. Here ON and OFF both give no step at all, so
            // an explicit id is taken in either state.
            if (st.Count >= 2 && st[0].Is("SET") && st[1].Is("IDENTITY_INSERT")) return;
            if (st.Count >= 3 && st[0].Is("DBCC") && st[1].Is("CHECKIDENT") && st[2].Kind == K.Group)
            {
                var args = SplitCommas(st[2].Items);
                if (args.Count == 3 && args[0].Count == 1 && args[1].Count == 1 && args[1][0].Is("RESEED") &&
                    long.TryParse(Emit(args[2]).Replace(" ", ""), out long seed))
                {
                    string table = args[0][0].Text;
                    plan.Steps.Add(new SqlCeStep(c => Reseed(c, table, null, seed)));
                    return;
                }
            }
            plan.Steps.Add(new SqlCeStep(Emit(Rewrite(st, kinds))));
        }

        static int NameEnd(List<Tok> st, int start)
        {
            // A table name: name, or schema.name (dbo. is dropped).
            int i = start;
            if (i + 2 < st.Count && st[i].IsName && st[i + 1].IsOp(".")) i += 2;
            return i;
        }

        static Tok TableName(List<Tok> st, int start, out int next)
        {
            int i = NameEnd(st, start);
            next = i + 1;
            return new Tok(K.Quoted, st[i].Text);
        }

        static void CreateTable(List<Tok> st, SqlCePlan plan, Dictionary<string, char> kinds)
        {
            Tok table = TableName(st, 2, out int i);
            if (i >= st.Count || st[i].Kind != K.Group) { plan.Steps.Add(new SqlCeStep(Emit(Rewrite(st, kinds)))); return; }
            var defs = SplitCommas(st[i].Items);
            string identity = null;
            long seed = 1;
            var columns = new List<List<Tok>>();
            foreach (var def in defs)
            {
                if (def.Count == 0) continue;
                if (IsTableConstraint(def)) continue;
                columns.Add(ColumnDef(def, kinds, ref identity, ref seed));
            }
            foreach (var def in defs)
            {
                if (def.Count == 0 || !IsTableConstraint(def)) continue;
                int key = def.FindIndex(t => t.Is("PRIMARY"));
                var keyCols = key >= 0 ? def.Skip(key).FirstOrDefault(t => t.Kind == K.Group) : null;
                if (identity != null && keyCols != null && keyCols.Items.Count(t => t.IsName) == 1 &&
                    string.Equals(keyCols.Items.First(t => t.IsName).Text, identity, StringComparison.OrdinalIgnoreCase))
                    continue;
                columns.Add(def.Where(t => !t.Is("CLUSTERED") && !t.Is("NONCLUSTERED")).ToList());
            }
            var created = new List<Tok> { Word("CREATE"), Word("TABLE"), table, Group(Join(columns, Op(","))) };
            created.AddRange(st.Skip(i + 1));
            plan.Steps.Add(new SqlCeStep(Emit(created)));
            if (identity != null && seed != 1)
                plan.Steps.Add(new SqlCeStep("INSERT INTO sqlite_sequence(name, seq) VALUES ('" + table.Text.Replace("'", "''") + "', " + (seed - 1) + ")"));
        }

        static bool IsTableConstraint(List<Tok> def) =>
            def[0].Is("CONSTRAINT") || def[0].Is("PRIMARY") || def[0].Is("FOREIGN") || def[0].Is("UNIQUE") || def[0].Is("CHECK");

        /// <summary>One column definition of CREATE TABLE or ALTER TABLE ADD, in SQLite's terms.</summary>
        static List<Tok> ColumnDef(List<Tok> def, Dictionary<string, char> kinds, ref string identity, ref long seed)
        {
            var result = new List<Tok> { new Tok(K.Quoted, def[0].Text) };
            int i = 1;
            List<Tok> type = new List<Tok>();
            if (i < def.Count && def[i].Kind == K.Word && !IsConstraintWord(def[i].Text))
            {
                type.Add(def[i++]);
                if (i < def.Count && def[i].Kind == K.Group) type.Add(def[i++]);
            }
            var rest = def.Skip(i).ToList();
            int id = rest.FindIndex(t => t.Is("IDENTITY"));
            if (id >= 0)
            {
                identity = def[0].Text;
                if (id + 1 < rest.Count && rest[id + 1].Kind == K.Group)
                {
                    // Only the seed is read from IDENTITY (seed, step), and the step is dropped,
                    // so AUTOINCREMENT hands out ids one apart. SQL Server Compact adds the step:
                    // IDENTITY (100, 10) gives 100, 101, 102 here against 100, 110, 120 there.
                    var first = rest[id + 1].Items.FirstOrDefault(t => t.Kind == K.Num);
                    if (first != null) long.TryParse(first.Text, out seed);
                    rest.RemoveAt(id + 1);
                }
                rest.RemoveAt(id);
                int pk = rest.FindIndex(t => t.Is("PRIMARY"));
                if (pk >= 0) rest.RemoveRange(pk, pk + 1 < rest.Count && rest[pk + 1].Is("KEY") ? 2 : 1);
                result.AddRange(new[] { Word("INTEGER"), Word("PRIMARY"), Word("KEY"), Word("AUTOINCREMENT") });
            }
            else
            {
                result.AddRange(MapColumnType(type));
                // NOCASE folds only the ASCII letters A to Z, so these columns compare 'É' and 'é'
                // as different. SQL Server Compact's default case-insensitive collation treats
                // them as equal. ORDER BY on such a column also follows NOCASE.
                if (IsText(type) && !rest.Any(t => t.Is("COLLATE")))
                    result.AddRange(new[] { Word("COLLATE"), Word("NOCASE") });
            }
            result.AddRange(Rewrite(rest.Where(t => !t.Is("ROWGUIDCOL") && !t.Is("CLUSTERED") && !t.Is("NONCLUSTERED")).ToList(), kinds));
            return result;
        }

        static bool IsConstraintWord(string w) =>
            new[] { "NOT", "NULL", "DEFAULT", "PRIMARY", "UNIQUE", "IDENTITY", "CONSTRAINT", "REFERENCES", "CHECK", "COLLATE", "ROWGUIDCOL" }
                .Contains(w, StringComparer.OrdinalIgnoreCase);

        static bool IsText(List<Tok> type) => type.Count > 0 &&
            new[] { "NVARCHAR", "VARCHAR", "NCHAR", "CHAR", "NTEXT", "TEXT", "SYSNAME" }.Contains(type[0].Text, StringComparer.OrdinalIgnoreCase);

        static IEnumerable<Tok> MapColumnType(List<Tok> type)
        {
            if (type.Count == 0) return type;
            string name = type[0].Text;
            switch (name.ToUpperInvariant())
            {
                case "INTEGER":
                    return new[] { Word("Int") };
                case "DECIMAL": case "NUMERIC": case "DEC": case "MONEY": case "SMALLMONEY":
                    // A REAL is an 8-byte binary float, so these columns keep only about 15
                    // significant digits, and values such as 0.1 are not exact. SQL Server Compact
                    // stores numeric and money as exact decimals.
                    var mapped = new List<Tok> { Word("Real" + name) };
                    mapped.AddRange(type.Skip(1));
                    return mapped;
            }
            return type;
        }

        static void AlterTable(List<Tok> st, SqlCePlan plan, Dictionary<string, char> kinds)
        {
            Tok table = TableName(st, 2, out int i);
            if (i < st.Count && st[i].Is("ADD"))
            {
                i++;
                if (i < st.Count && st[i].Is("COLUMN")) i++;
                // Every added table constraint is skipped, not only foreign keys. A PRIMARY KEY,
                // UNIQUE or CHECK added this way is never enforced, so rows that break it go in
                // where SQL Server Compact would reject them.
                if (i < st.Count && (st[i].Is("CONSTRAINT") || st[i].Is("PRIMARY") || st[i].Is("FOREIGN") || st[i].Is("UNIQUE") || st[i].Is("CHECK")))
                    return;
                foreach (var def in SplitCommas(st.Skip(i).ToList()).Where(d => d.Count > 0))
                {
                    string identity = null;
                    long seed = 1;
                    var add = new List<Tok> { Word("ALTER"), Word("TABLE"), table, Word("ADD"), Word("COLUMN") };
                    add.AddRange(ColumnDef(def, kinds, ref identity, ref seed));
                    plan.Steps.Add(new SqlCeStep(Emit(add)));
                }
                return;
            }
            if (i + 1 < st.Count && st[i].Is("ALTER") && st[i + 1].Is("COLUMN"))
            {
                var rest = st.Skip(i + 2).ToList();
                string column = rest[0].Text;
                int id = rest.FindIndex(t => t.Is("IDENTITY"));
                if (id >= 0)
                {
                    // As in ColumnDef, the step in IDENTITY (seed, step) is not used, so later ids
                    // still go up by one.
                    long seed = 1;
                    if (id + 1 < rest.Count && rest[id + 1].Kind == K.Group)
                    {
                        var first = rest[id + 1].Items.FirstOrDefault(t => t.Kind == K.Num);
                        if (first != null) long.TryParse(first.Text, out seed);
                    }
                    plan.Steps.Add(new SqlCeStep(c => Reseed(c, table.Text, column, seed)));
                    return;
                }
                string identity = null;
                long unused = 1;
                var def = ColumnDef(rest, kinds, ref identity, ref unused);
                plan.Steps.Add(new SqlCeStep(c => Rebuild(c, table.Text, column, def)));
                return;
            }
            plan.Steps.Add(new SqlCeStep(Emit(Rewrite(st, kinds))));
        }

        static string TableSql(SqlCeConnection c, string table, out string realName)
        {
            using (var cmd = c.Inner.CreateCommand())
            {
                cmd.CommandText = "SELECT name, sql FROM sqlite_master WHERE type = 'table' AND name = @t COLLATE NOCASE";
                cmd.Parameters.Add(new SqliteParameter("@t", table));
                using (var r = cmd.ExecuteReader())
                {
                    if (!r.Read()) throw new SqlCeException("The specified table does not exist. [ " + table + " ]", 25070);
                    realName = r.GetString(0);
                    return r.GetString(1);
                }
            }
        }

        static int Exec(SqlCeConnection c, string sql, params object[] values)
        {
            using (var cmd = c.Inner.CreateCommand())
            {
                cmd.CommandText = sql;
                if (c.ActiveTransaction != null) cmd.Transaction = c.ActiveTransaction.Inner;
                for (int i = 0; i < values.Length; i++) cmd.Parameters.Add(new SqliteParameter("@v" + i, values[i]));
                return cmd.ExecuteNonQuery();
            }
        }

        /// <summary>The next identity of the table becomes seed; column null: the table's identity column.</summary>
        static int Reseed(SqlCeConnection c, string table, string column, long seed)
        {
            string sql = TableSql(c, table, out string name);
            var def = SplitCommas(Tokenize(sql).First(t => t.Kind == K.Group).Items)
                .FirstOrDefault(d => d.Count > 0 && (column == null ? d.Any(t => t.Is("AUTOINCREMENT")) : string.Equals(d[0].Text, column, StringComparison.OrdinalIgnoreCase)));
            if (def == null || !def.Any(t => t.Is("AUTOINCREMENT")))
                throw new SqlCeException("The column is not an identity column. [ " + table + "." + (column ?? "") + " ]", 25581);
            // For DBCC CHECKIDENT this makes n itself the next id, whether or not the table has
            // had rows. SQL Server gives n plus the increment once the table has held rows, so
            // RESEED 10 on a used table yields 11 there and 10 here.
            Exec(c, "DELETE FROM sqlite_sequence WHERE name = @v0", name);
            Exec(c, "INSERT INTO sqlite_sequence(name, seq) VALUES (@v0, @v1)", name, seed - 1);
            return 0;
        }

        // SQLite can't change a column's type in place: the table is copied into one declared anew.
        static int Rebuild(SqlCeConnection c, string table, string column, List<Tok> newDef)
        {
            string sql = TableSql(c, table, out string name);
            var tokens = Tokenize(sql);
            int g = tokens.FindIndex(t => t.Kind == K.Group);
            var defs = SplitCommas(tokens[g].Items);
            int at = defs.FindIndex(d => d.Count > 0 && d[0].IsName && string.Equals(d[0].Text, column, StringComparison.OrdinalIgnoreCase));
            if (at < 0) throw new SqlCeException("The column name is not valid. [ " + table + "." + column + " ]", 25503);
            if (defs[at].Any(t => t.Is("AUTOINCREMENT"))) return 0;
            var def = new List<Tok>(newDef);
            int dflt = defs[at].FindIndex(t => t.Is("DEFAULT"));
            if (dflt >= 0 && !def.Any(t => t.Is("DEFAULT"))) def.AddRange(defs[at].Skip(dflt).Take(2));
            defs[at] = def;
            string temp = name + "_sqlce_rebuild";
            var create = new List<Tok> { Word("CREATE"), Word("TABLE"), new Tok(K.Quoted, temp), Group(Join(defs, Op(","))) };
            bool own = c.ActiveTransaction == null;
            if (own) Exec(c, "BEGIN IMMEDIATE");
            try
            {
                object seq;
                using (var cmd = c.Inner.CreateCommand())
                {
                    cmd.CommandText = "SELECT seq FROM sqlite_sequence WHERE name = @t";
                    cmd.Parameters.Add(new SqliteParameter("@t", name));
                    try { seq = cmd.ExecuteScalar(); } catch (SqliteException) { seq = null; }
                }
                Exec(c, Emit(create));
                Exec(c, "INSERT INTO [" + temp + "] SELECT * FROM [" + name + "]");
                Exec(c, "DROP TABLE [" + name + "]");
                Exec(c, "ALTER TABLE [" + temp + "] RENAME TO [" + name + "]");
                if (seq != null && !(seq is DBNull))
                    Exec(c, "UPDATE sqlite_sequence SET seq = @v1 WHERE name = @v0", name, seq);
                if (own) Exec(c, "COMMIT");
            }
            catch
            {
                if (own) Exec(c, "ROLLBACK");
                throw;
            }
            return 0;
        }

        // ---------------------------------------------------------------- expressions and queries

        static readonly Regex usDate = new Regex(@"^\d{1,2}/\d{1,2}/\d{4}( +\d{1,2}:\d{2}(:\d{2}(\.\d+)?)?( *[AaPp][Mm])?)?$");
        static readonly Regex isoDate = new Regex(@"^\d{4}-\d{2}-\d{2}$");

        static readonly HashSet<string> tableHints = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
            { "NOLOCK", "ROWLOCK", "PAGLOCK", "TABLOCK", "UPDLOCK", "HOLDLOCK", "READPAST", "READUNCOMMITTED", "READCOMMITTED", "XLOCK", "INDEX" };

        static List<Tok> Rewrite(List<Tok> list, Dictionary<string, char> kinds)
        {
            var items = new List<Tok>();
            for (int i = 0; i < list.Count; i++)
            {
                var t = list[i];
                // dbo.name -> name
                if (t.IsName && t.Text.Equals("dbo", StringComparison.OrdinalIgnoreCase) && i + 2 < list.Count && list[i + 1].IsOp(".") && list[i + 2].IsName)
                {
                    i++;
                    continue;
                }
                // INFORMATION_SCHEMA.COLUMNS: one row per column of each table
                if (t.Is("INFORMATION_SCHEMA") && i + 2 < list.Count && list[i + 1].IsOp(".") && list[i + 2].Is("COLUMNS"))
                {
                    // Only TABLE_NAME and COLUMN_NAME exist in this view. SQL Server Compact's
                    // INFORMATION_SCHEMA.COLUMNS also has DATA_TYPE, ORDINAL_POSITION, IS_NULLABLE
                    // and more, and a query naming any of those fails here with no such column.
                    items.Add(Group(Tokenize("SELECT m.name COLLATE NOCASE AS TABLE_NAME, p.name COLLATE NOCASE AS COLUMN_NAME " +
                        "FROM sqlite_master AS m JOIN pragma_table_info(m.name) AS p WHERE m.type = 'table' AND m.name NOT LIKE 'sqlite%'")));
                    i += 2;
                    bool aliased = i + 1 < list.Count && (list[i + 1].Is("AS") || (list[i + 1].IsName && !IsKeyword(list[i + 1].Text)));
                    if (!aliased) items.Add(new Tok(K.Quoted, "COLUMNS"));
                    continue;
                }
                // Table hints: WITH (NOLOCK) and the like
                if (t.Is("WITH") && i + 1 < list.Count && list[i + 1].Kind == K.Group && list[i + 1].Items.Count > 0 &&
                    list[i + 1].Items.All(x => x.IsOp(",") || (x.Kind == K.Word && tableHints.Contains(x.Text))))
                {
                    i++;
                    continue;
                }
                if (t.Kind == K.Group) { items.Add(Group(Rewrite(t.Items, kinds))); continue; }
                // last_insert_rowid() reports the rowid of the latest insert into any table,
                // identity column or not, and it gives 0 before any insert on the connection.
                // @@IDENTITY is NULL when the last insert made no identity value.
                if (t.Is("@@IDENTITY")) { items.Add(Word("last_insert_rowid")); items.Add(Group()); continue; }
                // Any string literal of these date shapes is rewritten, wherever it stands.
                // '12/14/2026' inserted into an nvarchar column is stored in the date form here,
                // while SQL Server Compact keeps the text as written.
                if (t.Kind == K.Str && (usDate.IsMatch(t.Text) || isoDate.IsMatch(t.Text)))
                {
                    try { t = new Tok(K.Str, SqlCeValues.FormatDate(SqlCeValues.ParseDate(t.Text))); } catch (FormatException) { }
                }
                if (t.Kind == K.Str && (t.Text.Equals("True", StringComparison.OrdinalIgnoreCase) || t.Text.Equals("False", StringComparison.OrdinalIgnoreCase)))
                {
                    bool compared = (i > 0 && IsComparison(list[i - 1])) || (i + 1 < list.Count && IsComparison(list[i + 1]));
                    if (compared) t = new Tok(K.Num, t.Text.Equals("True", StringComparison.OrdinalIgnoreCase) ? "1" : "0");
                }
                items.Add(t);
            }
            items = Functions(items);
            items = TopToLimit(items);
            items = Apply(items);
            items = Concatenation(items, kinds);
            return items;
        }

        static bool IsComparison(Tok t) => t.Kind == K.Op && (t.Text == "=" || t.Text == "<>" || t.Text == "!=");

        static List<Tok> Functions(List<Tok> items)
        {
            var result = new List<Tok>();
            for (int i = 0; i < items.Count; i++)
            {
                var t = items[i];
                bool call = t.Kind == K.Word && i + 1 < items.Count && items[i + 1].Kind == K.Group
                    && (i == 0 || !items[i - 1].IsOp("."));
                if (!call) { result.Add(t); continue; }
                var args = items[i + 1].Items;
                string name = t.Text.ToUpperInvariant();
                switch (name)
                {
                    case "CONVERT":
                    {
                        var parts = SplitCommas(args);
                        result.AddRange(CastTo(parts.Count > 1 ? parts[1] : new List<Tok>(), parts[0]));
                        i++;
                        continue;
                    }
                    case "CAST":
                    {
                        int asAt = args.FindLastIndex(x => x.Is("AS"));
                        if (asAt > 0)
                        {
                            result.AddRange(CastTo(args.Take(asAt).ToList(), args.Skip(asAt + 1).ToList()));
                            i++;
                            continue;
                        }
                        break;
                    }
                    case "ISNULL": t = Word("IFNULL"); break;
                    case "COUNT_BIG": t = Word("COUNT"); break;
                    case "SUBSTRING": t = Word("substr"); break;
                    case "LEFT": t = Word("TSQL_LEFT"); break;
                    case "RIGHT": t = Word("TSQL_RIGHT"); break;
                    case "DATEPART": case "DATEADD": case "DATEDIFF": case "DATENAME":
                        if (args.Count > 0 && args[0].IsName)
                        {
                            var named = new List<Tok>(args);
                            named[0] = new Tok(K.Str, args[0].Text.ToLowerInvariant());
                            result.Add(t);
                            result.Add(Group(named));
                            i++;
                            continue;
                        }
                        break;
                    case "IDENT_CURRENT":
                    {
                        // The last identity handed out for the table; the seed (1) for a table that has
                        // had none; NULL for a name that is no table.
                        var sub = new List<Tok>();
                        // A table created with IDENTITY (100, 1) that has had no rows yet already
                        // has 99 in sqlite_sequence from CreateTable, so this gives 99 where SQL
                        // Server's IDENT_CURRENT gives the seed, 100. After a reseed to n it
                        // likewise gives n - 1. A table with the default seed gives 1 both ways.
                        sub.AddRange(new[] { Word("SELECT"), Word("COALESCE") });
                        sub.Add(Group(
                            Group(Word("SELECT"), Word("seq"), Word("FROM"), Word("sqlite_sequence"), Word("WHERE"), Word("name"), Op("="),
                                Group(args), Word("COLLATE"), Word("NOCASE")),
                            Op(","),
                            Group(Word("SELECT"), new Tok(K.Num, "1"), Word("FROM"), Word("sqlite_master"), Word("WHERE"), Word("type"), Op("="),
                                new Tok(K.Str, "table"), Word("AND"), Word("name"), Op("="), Group(args), Word("COLLATE"), Word("NOCASE"))));
                        result.Add(Group(sub));
                        i++;
                        continue;
                    }
                }
                result.Add(t);
            }
            return result;
        }

        /// <summary>CONVERT/CAST of expr to a T-SQL type, as SQLite stores that type.</summary>
        static List<Tok> CastTo(List<Tok> expr, List<Tok> type)
        {
            string name = type.Count > 0 ? type[0].Text.ToUpperInvariant() : "";
            string storage;
            switch (name)
            {
                case "DATETIME": case "DATE": case "SMALLDATETIME": case "DATETIME2":
                    return new List<Tok> { Word("TSQL_DATETIME"), Group(expr) };
                case "BIT":
                    return new List<Tok> { Word("TSQL_BIT"), Group(expr) };
                case "INT": case "INTEGER": case "BIGINT": case "SMALLINT": case "TINYINT":
                    storage = "INTEGER"; break;
                case "FLOAT": case "REAL": case "DECIMAL": case "NUMERIC": case "DEC": case "MONEY": case "SMALLMONEY":
                    storage = "REAL"; break;
                case "NVARCHAR": case "VARCHAR": case "NCHAR": case "CHAR": case "NTEXT": case "TEXT": case "UNIQUEIDENTIFIER": case "SYSNAME":
                    storage = "TEXT"; break;
                case "IMAGE": case "VARBINARY": case "BINARY":
                    storage = "BLOB"; break;
                default:
                    return new List<Tok> { Group(expr) };
            }
            var cast = new List<Tok> { Word("CAST"), Group(expr.Concat(new[] { Word("AS"), Word(storage) }).ToList()) };
            // A decimal cast is rounded only when both precision and scale are written. CAST(2.5
            // AS decimal) or decimal(10) keeps 2.5 here, where T-SQL's scale defaults to 0 and
            // gives 3. Money casts are not rounded to four places.
            if (storage == "REAL" && (name == "DECIMAL" || name == "NUMERIC" || name == "DEC") && type.Count > 1 && type[1].Kind == K.Group)
            {
                var scale = SplitCommas(type[1].Items);
                if (scale.Count == 2)
                    return new List<Tok> { Word("round"), Group(cast.Concat(new[] { Op(",") }).Concat(scale[1]).ToList()) };
            }
            return cast;
        }

        static bool IsSetOperator(Tok t) => t.Is("UNION") || t.Is("EXCEPT") || t.Is("INTERSECT");

        static List<Tok> TopToLimit(List<Tok> items)
        {
            for (int s = 0; s < items.Count; s++)
            {
                if (!items[s].Is("SELECT")) continue;
                int t = s + 1;
                if (t < items.Count && (items[t].Is("DISTINCT") || items[t].Is("ALL"))) t++;
                if (t + 1 >= items.Count || !items[t].Is("TOP")) continue;
                var count = items[t + 1];
                int removed = 2;
                if (t + 2 < items.Count && items[t + 2].Is("PERCENT")) removed++;
                items.RemoveRange(t, removed);
                int end = items.FindIndex(s + 1, x => IsSetOperator(x));
                var limit = new[] { Word("LIMIT"), count };
                // In a UNION the TOP is that SELECT's own, so the SELECT becomes a subquery with its LIMIT.
                bool compound = end >= 0 || items.Take(s).Any(IsSetOperator);
                if (end < 0) end = items.Count;
                if (!compound)
                {
                    items.AddRange(limit);
                }
                else
                {
                    var segment = items.GetRange(s, end - s);
                    segment.AddRange(limit);
                    items.RemoveRange(s, end - s);
                    items.InsertRange(s, new[] { Word("SELECT"), Op("*"), Word("FROM"), Group(segment) });
                }
            }
            return items;
        }

        static List<Tok> Apply(List<Tok> items)
        {
            for (int a = 0; a + 2 < items.Count; a++)
            {
                if (!(items[a].Is("OUTER") || items[a].Is("CROSS")) || !items[a + 1].Is("APPLY") || items[a + 2].Kind != K.Group) continue;
                bool cross = items[a].Is("CROSS");
                var query = items[a + 2];
                int n = 3;
                if (a + n < items.Count && items[a + n].Is("AS")) n++;
                string alias = a + n < items.Count && items[a + n].IsName && !IsKeyword(items[a + n].Text) ? items[a + n++].Text : null;
                items.RemoveRange(a, n);
                // Each [t].[c] becomes a scalar subquery, which yields only the first row of q. An
                // outer row whose APPLY query matches three rows comes out once here, not three
                // times as with APPLY.
                if (alias != null) items = ReplaceAlias(items, alias, query);
                if (cross) items = AddCondition(items, new List<Tok> { Word("EXISTS"), Group(query.Items) });
                a = -1;
            }
            return items;
        }

        static List<Tok> ReplaceAlias(List<Tok> items, string alias, Tok query)
        {
            var result = new List<Tok>();
            for (int i = 0; i < items.Count; i++)
            {
                var t = items[i];
                if (t.IsName && string.Equals(t.Text, alias, StringComparison.OrdinalIgnoreCase) && i + 2 < items.Count
                    && items[i + 1].IsOp(".") && items[i + 2].IsName && (i == 0 || !items[i - 1].IsOp(".")))
                {
                    var aliasTok = new Tok(K.Quoted, alias);
                    result.Add(Group(Word("SELECT"), aliasTok, Op("."), items[i + 2], Word("FROM"), Group(query.Items), Word("AS"), aliasTok));
                    i += 2;
                    continue;
                }
                result.Add(t.Kind == K.Group ? Group(ReplaceAlias(t.Items, alias, query)) : t);
            }
            return result;
        }

        static List<Tok> AddCondition(List<Tok> items, List<Tok> condition)
        {
            Func<Tok, bool> clauseEnd = x => x.Is("GROUP") || x.Is("ORDER") || x.Is("HAVING") || x.Is("LIMIT") || IsSetOperator(x);
            int where = items.FindIndex(x => x.Is("WHERE"));
            if (where >= 0)
            {
                int end = items.FindIndex(where + 1, x => clauseEnd(x));
                if (end < 0) end = items.Count;
                var existing = items.GetRange(where + 1, end - where - 1);
                items.RemoveRange(where + 1, end - where - 1);
                var added = new List<Tok>(condition) { Word("AND"), Group(existing) };
                items.InsertRange(where + 1, added);
            }
            else
            {
                int end = items.FindIndex(x => clauseEnd(x));
                if (end < 0) end = items.Count;
                var added = new List<Tok> { Word("WHERE") };
                added.AddRange(condition);
                items.InsertRange(end, added);
            }
            return items;
        }

        // T-SQL's + adds numbers and joins text; SQLite joins text with ||. Each run of terms joined by +
        // is looked at as a whole: a text literal, text parameter or text function makes it a join, a
        // number makes it a sum, and a run of column values only is left to TSQL_ADD at run time.
        static List<Tok> Concatenation(List<Tok> items, Dictionary<string, char> kinds)
        {
            if (!items.Any(t => t.IsOp("+"))) return items;
            var result = new List<Tok>();
            int i = 0;
            while (i < items.Count)
            {
                if (IsBoundary(items[i])) { result.Add(items[i++]); continue; }
                int start = i;
                while (i < items.Count && !IsBoundary(items[i]))
                    i = items[i].Is("CASE") ? CaseEnd(items, i) + 1 : i + 1;
                result.AddRange(Chain(items.GetRange(start, i - start), kinds));
            }
            return result;
        }

        static int CaseEnd(List<Tok> items, int caseAt)
        {
            int depth = 0;
            for (int i = caseAt; i < items.Count; i++)
            {
                if (items[i].Is("CASE")) depth++;
                else if (items[i].Is("END") && --depth == 0) return i;
            }
            return items.Count - 1;
        }

        static bool IsBoundary(Tok t)
        {
            if (t.Kind == K.Op) return t.Text == "," || t.Text == "=" || t.Text == "<" || t.Text == ">" || t.Text == "<=" || t.Text == ">="
                || t.Text == "<>" || t.Text == "!=" || t.Text == "||" || t.Text == "!<" || t.Text == "!>";
            return t.Kind == K.Word && IsKeyword(t.Text) && !t.Is("CASE") && !t.Is("END");
        }

        static List<Tok> Chain(List<Tok> seg, Dictionary<string, char> kinds)
        {
            // Terms split at binary + and -.
            var terms = new List<List<Tok>> { new List<Tok>() };
            var ops = new List<Tok>();
            for (int i = 0; i < seg.Count; i++)
            {
                var t = seg[i];
                if (t.Is("CASE"))
                {
                    int end = CaseEnd(seg, i);
                    var inner = Concatenation(seg.GetRange(i + 1, end - i - 1), kinds);
                    terms[terms.Count - 1].Add(t);
                    terms[terms.Count - 1].AddRange(inner);
                    terms[terms.Count - 1].Add(seg[end]);
                    i = end;
                    continue;
                }
                var current = terms[terms.Count - 1];
                bool binary = (t.IsOp("+") || t.IsOp("-")) && current.Count > 0 && current[current.Count - 1].Kind != K.Op;
                if (binary) { ops.Add(t); terms.Add(new List<Tok>()); }
                else terms[terms.Count - 1].Add(t);
            }
            if (!ops.Any(o => o.Text == "+")) return seg;
            var types = terms.Select(term => TermKind(term, kinds)).ToList();
            if (types.Contains('s'))
            {
                var joined = new List<Tok>(terms[0]);
                for (int k = 0; k < ops.Count; k++)
                {
                    joined.Add(ops[k].Text == "+" ? Op("||") : ops[k]);
                    joined.AddRange(terms[k + 1]);
                }
                return joined;
            }
            if (types.Contains('n') || types.Contains('d') || ops.Any(o => o.Text == "-")) return seg;
            var sum = terms[0];
            for (int k = 1; k < terms.Count; k++)
                sum = new List<Tok> { Word("TSQL_ADD"), Group(sum.Concat(new[] { Op(",") }).Concat(terms[k]).ToList()) };
            return sum;
        }

        static readonly HashSet<string> textFunctions = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
            { "UPPER", "LOWER", "LTRIM", "RTRIM", "TRIM", "substr", "REPLACE", "TSQL_LEFT", "TSQL_RIGHT", "DATENAME", "NEWID", "REPLICATE", "SPACE" };

        static readonly HashSet<string> numberFunctions = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
            { "COUNT", "SUM", "AVG", "LEN", "DATALENGTH", "CHARINDEX", "DATEPART", "DATEDIFF", "YEAR", "MONTH", "DAY", "ABS",
              "ROUND", "FLOOR", "CEILING", "POWER", "SQRT", "last_insert_rowid", "length", "TSQL_BIT" };

        /// <summary>'s' text, 'n' number, 'd' date, 'u' unknown.</summary>
        static char TermKind(List<Tok> term, Dictionary<string, char> kinds)
        {
            if (term.Count == 0) return 'u';
            if (term.Any(t => t.IsOp("*") || t.IsOp("/") || t.IsOp("%"))) return 'n';
            var t0 = term[0];
            if (term.Count == 1)
            {
                switch (t0.Kind)
                {
                    case K.Str: return 's';
                    case K.Num: return 'n';
                    case K.Param: return kinds.TryGetValue(t0.Text.ToLowerInvariant(), out char k) ? k : 'u';
                    case K.Group:
                        if (t0.Items.Count > 0 && t0.Items[0].Is("SELECT")) return 'u';
                        return TermKind(t0.Items, kinds);
                }
                return 'u';
            }
            if (term.Count == 2 && (t0.IsOp("-") || t0.IsOp("+"))) return 'n';
            if (term.Count == 2 && t0.Kind == K.Word && term[1].Kind == K.Group)
            {
                if (t0.Is("CAST"))
                {
                    var last = term[1].Items.LastOrDefault();
                    if (last != null && last.Is("TEXT")) return 's';
                    if (last != null && (last.Is("INTEGER") || last.Is("REAL"))) return 'n';
                    return 'u';
                }
                if (t0.Is("TSQL_DATETIME")) return 'd';
                if (textFunctions.Contains(t0.Text)) return 's';
                if (numberFunctions.Contains(t0.Text)) return 'n';
                if (t0.Is("IFNULL") || t0.Is("COALESCE"))
                {
                    var argKinds = SplitCommas(term[1].Items).Select(a => TermKind(a, kinds)).ToList();
                    if (argKinds.Contains('s')) return 's';
                    if (argKinds.Contains('n')) return 'n';
                }
            }
            return 'u';
        }
    }
}
