// Stand-in for SQL Server Compact's data types: how a .NET value is stored in the SQLite file that
// replaces the .sdf database, and how a stored value is read back as the .NET type its column has.
//
// Storage (chosen so that every value reads back equal to what was written, since LINQ to SQL's
// UPDATE and DELETE compare every column with the value it read):
//   bit                          -> integer 0/1
//   tinyint/smallint/int/bigint  -> integer
//   decimal/numeric/money        -> real (columns are declared Real<type>, e.g. RealDecimal(18,2), so
//                                   SQLite keeps even whole amounts as real and 2/4 divides as 0.5);
//                                   a value with a known scale is first rounded to it, as SQL CE does;
//                                   values of up to 15 significant digits come back exactly
//   float/real                   -> real
//   datetime                     -> text "yyyy-MM-dd HH:mm:ss.FFF" (sorts and compares as dates),
//                                   rounded to the millisecond (SQL CE keeps 1/300 s), so a date
//                                   compared with a stored one is rounded the same way
//   nvarchar/nchar/ntext         -> text (columns compare without regard to case, as in SQL CE)
//   image/varbinary              -> blob
//   uniqueidentifier             -> text
using System;
using System.Globalization;

namespace System.Data.SqlServerCe
{
    internal static class SqlCeValues
    {
        internal const string DateFormat = "yyyy-MM-dd HH:mm:ss.FFF";

        static readonly string[] DateFormats =
        {
            "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd", "yyyy-MM-dd HH:mm", "yyyy-MM-ddTHH:mm:ss.FFFFFFF",
            "yyyy-MM-ddTHH:mm:ss.FFFFFFFK", "yyyy-MM-dd HH:mm:ss.FFFFFFFK", "yyyy-MM-ddTHH:mm",
            "M/d/yyyy", "M/d/yyyy H:mm", "M/d/yyyy H:mm:ss", "M/d/yyyy h:mm tt", "M/d/yyyy h:mm:ss tt",
            "M/d/yyyy H:mm:ss.FFFFFFF", "HH:mm:ss.FFFFFFF", "HH:mm"
        };

        static readonly DateTime SqlEpoch = new DateTime(1900, 1, 1);

        /// <summary>A value as SQLite stores it: long, double, string, byte[] or DBNull.</summary>
        internal static object ToStorage(object value, int scale)
        {
            if (value == null || value is DBNull) return DBNull.Value;
            switch (value)
            {
                case string s: return s;
                case bool b: return b ? 1L : 0L;
                case decimal d:
                    if (scale >= 0 && scale <= 28) d = Math.Round(d, scale, MidpointRounding.AwayFromZero);
                    return (double)d;
                case double f: return f;
                case float f: return (double)f;
                case DateTime t: return FormatDate(t);
                case DateTimeOffset o: return FormatDate(o.DateTime);
                case byte[] bytes: return bytes;
                case char c: return c.ToString();
                case char[] chars: return new string(chars);
                case Guid g: return g.ToString();
                case TimeSpan ts: return ts.ToString("c", CultureInfo.InvariantCulture);
                case Enum e: return Convert.ToInt64(e, CultureInfo.InvariantCulture);
                case ulong u: return u > long.MaxValue ? (object)(double)u : (long)u;
                case IConvertible conv when value.GetType().IsPrimitive:
                    return conv.ToInt64(CultureInfo.InvariantCulture);
            }
            // System.Data.Linq.Binary and the like hand their bytes over through ToArray().
            var toArray = value.GetType().GetMethod("ToArray", Type.EmptyTypes);
            if (toArray != null && toArray.ReturnType == typeof(byte[])) return toArray.Invoke(value, null);
            return Convert.ToString(value, CultureInfo.InvariantCulture);
        }

        internal static string FormatDate(DateTime t)
        {
            long ticks = (t.Ticks + TimeSpan.TicksPerMillisecond / 2) / TimeSpan.TicksPerMillisecond * TimeSpan.TicksPerMillisecond;
            if (ticks > DateTime.MaxValue.Ticks) ticks -= TimeSpan.TicksPerMillisecond;
            return new DateTime(ticks).ToString(DateFormat, CultureInfo.InvariantCulture);
        }

        internal static DateTime ParseDate(object raw)
        {
            switch (raw)
            {
                case string s:
                    s = s.Trim();
                    if (DateTime.TryParseExact(s, DateFormats, CultureInfo.InvariantCulture,
                            DateTimeStyles.AllowWhiteSpaces, out DateTime t)) return DateTime.SpecifyKind(t, DateTimeKind.Unspecified);
                    return DateTime.Parse(s, CultureInfo.InvariantCulture);
                case long l: return SqlEpoch.AddDays(l);
                case double d: return SqlEpoch.AddDays(d);
                case DateTime dt: return dt;
            }
            throw new InvalidCastException("Cannot read " + raw.GetType().Name + " as a date.");
        }

        /// <summary>Parses a declared column type ("NVarChar(50)", "RealDecimal(18,2)") into the .NET
        /// type SQL CE gives that column, and the decimal scale (-1 when it has none).</summary>
        internal static Type ClrType(string declared, out int scale)
        {
            scale = -1;
            if (string.IsNullOrEmpty(declared)) return null;
            string name = declared.Trim().ToUpperInvariant();
            string args = "";
            int paren = name.IndexOf('(');
            if (paren >= 0) { args = name.Substring(paren + 1).TrimEnd(')', ' '); name = name.Substring(0, paren).Trim(); }
            int space = name.IndexOf(' ');
            if (space >= 0) name = name.Substring(0, space);
            if (name.StartsWith("REAL") && name.Length > 4) name = name.Substring(4);
            switch (name)
            {
                case "INTEGER": case "BIGINT": return typeof(long);
                case "INT": return typeof(int);
                case "SMALLINT": return typeof(short);
                case "TINYINT": return typeof(byte);
                case "BIT": return typeof(bool);
                case "DECIMAL": case "NUMERIC": case "DEC":
                    string[] ps = args.Split(',');
                    scale = ps.Length == 2 && int.TryParse(ps[1].Trim(), out int s) ? s : 0;
                    return typeof(decimal);
                case "MONEY": scale = 4; return typeof(decimal);
                case "SMALLMONEY": scale = 4; return typeof(decimal);
                case "FLOAT": case "DOUBLE": return typeof(double);
                case "REAL": return typeof(float);
                case "DATETIME": case "DATE": case "SMALLDATETIME": case "DATETIME2": return typeof(DateTime);
                case "NVARCHAR": case "VARCHAR": case "NCHAR": case "CHAR": case "NTEXT": case "TEXT": case "SYSNAME":
                    return typeof(string);
                case "IMAGE": case "VARBINARY": case "BINARY": case "ROWVERSION": case "TIMESTAMP": case "BLOB":
                    return typeof(byte[]);
                case "UNIQUEIDENTIFIER": return typeof(Guid);
            }
            return null;
        }

        /// <summary>A stored value (long, double, string, byte[]) as the requested .NET type.</summary>
        internal static object FromStorage(object raw, Type type, int scale)
        {
            if (raw == null || raw is DBNull) return DBNull.Value;
            if (type == null || type == typeof(object) || type == raw.GetType()) return raw;
            var inv = CultureInfo.InvariantCulture;
            if (type == typeof(string))
            {
                if (raw is double d) return d.ToString("R", inv);
                if (raw is byte[] b) return Convert.ToBase64String(b);
                return Convert.ToString(raw, inv);
            }
            if (type == typeof(decimal))
            {
                decimal m = raw is string s ? decimal.Parse(s, NumberStyles.Float, inv) : Convert.ToDecimal(raw, inv);
                // Show the column's scale as SQL CE does (1.5 in a decimal(18,2) reads as 1.50).
                if (scale > 0 && scale <= 28) m += new decimal(0, 0, 0, false, (byte)scale);
                return m;
            }
            if (type == typeof(DateTime)) return ParseDate(raw);
            if (type == typeof(bool))
            {
                if (raw is string s)
                {
                    if (bool.TryParse(s.Trim(), out bool b)) return b;
                    return double.Parse(s, NumberStyles.Float, inv) != 0;
                }
                return Convert.ToDouble(raw, inv) != 0;
            }
            if (type == typeof(Guid))
                return raw is byte[] g ? new Guid(g) : Guid.Parse(Convert.ToString(raw, inv));
            if (type == typeof(byte[]))
                return raw is string t ? System.Text.Encoding.Unicode.GetBytes(t) : raw;
            if (type == typeof(char))
                return Convert.ToString(raw, inv) is string c && c.Length > 0 ? c[0] : '\0';
            if (raw is string text)
                raw = double.Parse(text, NumberStyles.Float, inv);
            if (raw is byte[]) throw new InvalidCastException("Cannot read binary data as " + type.Name + ".");
            return Convert.ChangeType(raw, type, inv);
        }
    }
}
