// Stand-in for SQL Server Compact's built-in T-SQL functions that SQLite lacks, registered as SQLite
// functions (SqlCeTranslator rewrites the calls that need it). Dates are read and written in the
// stored form of SqlCeValues; week days count from Sunday = 1 (SQL CE's default).
using System.Globalization;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    internal static class SqlCeFunctions
    {
        static bool registered;

        internal static void EnsureRegistered()
        {
            if (registered) return;
            lock (typeof(SqlCeFunctions))
            {
                if (registered) return;
                foreach (var type in new[] { typeof(DatePart), typeof(DateAdd), typeof(DateDiff), typeof(DateName), typeof(Year), typeof(Month),
                    typeof(Day), typeof(GetDate), typeof(Len), typeof(DataLength), typeof(CharIndex), typeof(Left), typeof(Right),
                    typeof(Add), typeof(ToDateTime), typeof(NewId), typeof(ToBit) })
                    SqliteFunction.RegisterFunction(type);
                registered = true;
            }
        }

        static bool IsNull(object v) => v == null || v is DBNull;

        static DateTime Date(object v) => SqlCeValues.ParseDate(v);

        /// <summary>
        /// Convert.ToInt64 rounds a fraction to the nearest whole number, so 2.7, as a number or as
        /// text, gives 3 here, where T-SQL's conversion to int truncates it to 2.
        /// </summary>
        static long Number(object v) => Convert.ToInt64(v is string s ? double.Parse(s, CultureInfo.InvariantCulture) : v, CultureInfo.InvariantCulture);

        static string Text(object v) => v is double d ? d.ToString("R", CultureInfo.InvariantCulture) : Convert.ToString(v, CultureInfo.InvariantCulture);

        static string Part(object v)
        {
            switch (Text(v).ToLowerInvariant())
            {
                case "year": case "yy": case "yyyy": return "year";
                case "quarter": case "qq": case "q": return "quarter";
                case "month": case "mm": case "m": return "month";
                case "dayofyear": case "dy": case "y": return "dayofyear";
                case "day": case "dd": case "d": return "day";
                case "week": case "wk": case "ww": return "week";
                case "weekday": case "dw": return "weekday";
                case "hour": case "hh": return "hour";
                case "minute": case "mi": case "n": return "minute";
                case "second": case "ss": case "s": return "second";
                case "millisecond": case "ms": return "millisecond";
            }
            throw new ArgumentException("Unknown date part " + Text(v) + ".");
        }

        static long WeekOfYear(DateTime d)
        {
            int firstWeekday = (int)new DateTime(d.Year, 1, 1).DayOfWeek;
            return (d.DayOfYear - 1 + firstWeekday) / 7 + 1;
        }

        [SqliteFunction(Name = "DATEPART", Arguments = 2, FuncType = FunctionType.Scalar)]
        sealed class DatePart : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                if (IsNull(a[1])) return DBNull.Value;
                DateTime d = Date(a[1]);
                switch (Part(a[0]))
                {
                    case "year": return (long)d.Year;
                    case "quarter": return (long)((d.Month - 1) / 3 + 1);
                    case "month": return (long)d.Month;
                    case "dayofyear": return (long)d.DayOfYear;
                    case "day": return (long)d.Day;
                    case "week": return WeekOfYear(d);
                    case "weekday": return (long)d.DayOfWeek + 1;
                    case "hour": return (long)d.Hour;
                    case "minute": return (long)d.Minute;
                    case "second": return (long)d.Second;
                    default: return (long)d.Millisecond;
                }
            }
        }

        [SqliteFunction(Name = "DATENAME", Arguments = 2, FuncType = FunctionType.Scalar)]
        sealed class DateName : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                if (IsNull(a[1])) return DBNull.Value;
                DateTime d = Date(a[1]);
                switch (Part(a[0]))
                {
                    case "month": return d.ToString("MMMM", CultureInfo.InvariantCulture);
                    case "weekday": return d.ToString("dddd", CultureInfo.InvariantCulture);
                    default: return Text(new DatePart().Invoke(a));
                }
            }
        }

        [SqliteFunction(Name = "DATEADD", Arguments = 3, FuncType = FunctionType.Scalar)]
        sealed class DateAdd : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                if (IsNull(a[1]) || IsNull(a[2])) return DBNull.Value;
                DateTime d = Date(a[2]);
                long n = Number(a[1]);
                switch (Part(a[0]))
                {
                    case "year": d = d.AddYears((int)n); break;
                    case "quarter": d = d.AddMonths((int)n * 3); break;
                    case "month": d = d.AddMonths((int)n); break;
                    case "dayofyear": case "day": case "weekday": d = d.AddDays(n); break;
                    case "week": d = d.AddDays(7 * n); break;
                    case "hour": d = d.AddHours(n); break;
                    case "minute": d = d.AddMinutes(n); break;
                    case "second": d = d.AddSeconds(n); break;
                    default: d = d.AddMilliseconds(n); break;
                }
                return SqlCeValues.FormatDate(d);
            }
        }

        // The number of part boundaries crossed between the two dates, as T-SQL counts them.
        [SqliteFunction(Name = "DATEDIFF", Arguments = 3, FuncType = FunctionType.Scalar)]
        sealed class DateDiff : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                if (IsNull(a[1]) || IsNull(a[2])) return DBNull.Value;
                DateTime x = Date(a[1]), y = Date(a[2]);
                switch (Part(a[0]))
                {
                    case "year": return (long)(y.Year - x.Year);
                    case "quarter": return (long)((y.Year * 4 + (y.Month - 1) / 3) - (x.Year * 4 + (x.Month - 1) / 3));
                    case "month": return (long)((y.Year * 12 + y.Month) - (x.Year * 12 + x.Month));
                    case "dayofyear": case "day": case "weekday": return (long)(y.Date - x.Date).TotalDays;
                    case "week": return (long)((y.Date.AddDays(-(int)y.DayOfWeek) - x.Date.AddDays(-(int)x.DayOfWeek)).TotalDays / 7);
                    case "hour": return (long)(Trunc(y, TimeSpan.TicksPerHour) - Trunc(x, TimeSpan.TicksPerHour)) / TimeSpan.TicksPerHour;
                    case "minute": return (long)(Trunc(y, TimeSpan.TicksPerMinute) - Trunc(x, TimeSpan.TicksPerMinute)) / TimeSpan.TicksPerMinute;
                    case "second": return (long)(Trunc(y, TimeSpan.TicksPerSecond) - Trunc(x, TimeSpan.TicksPerSecond)) / TimeSpan.TicksPerSecond;
                    default: return (long)(Trunc(y, TimeSpan.TicksPerMillisecond) - Trunc(x, TimeSpan.TicksPerMillisecond)) / TimeSpan.TicksPerMillisecond;
                }
            }

            static long Trunc(DateTime d, long unit) => d.Ticks - d.Ticks % unit;
        }

        [SqliteFunction(Name = "YEAR", Arguments = 1, FuncType = FunctionType.Scalar)]
        sealed class Year : SqliteFunction
        {
            public override object Invoke(object[] a) => IsNull(a[0]) ? (object)DBNull.Value : (long)Date(a[0]).Year;
        }

        [SqliteFunction(Name = "MONTH", Arguments = 1, FuncType = FunctionType.Scalar)]
        sealed class Month : SqliteFunction
        {
            public override object Invoke(object[] a) => IsNull(a[0]) ? (object)DBNull.Value : (long)Date(a[0]).Month;
        }

        [SqliteFunction(Name = "DAY", Arguments = 1, FuncType = FunctionType.Scalar)]
        sealed class Day : SqliteFunction
        {
            public override object Invoke(object[] a) => IsNull(a[0]) ? (object)DBNull.Value : (long)Date(a[0]).Day;
        }

        [SqliteFunction(Name = "GETDATE", Arguments = 0, FuncType = FunctionType.Scalar)]
        sealed class GetDate : SqliteFunction
        {
            public override object Invoke(object[] a) => SqlCeValues.FormatDate(DateTime.Now);
        }

        [SqliteFunction(Name = "TSQL_DATETIME", Arguments = 1, FuncType = FunctionType.Scalar)]
        sealed class ToDateTime : SqliteFunction
        {
            public override object Invoke(object[] a) => IsNull(a[0]) ? (object)DBNull.Value : SqlCeValues.FormatDate(Date(a[0]));
        }

        // LEN leaves out trailing blanks.
        [SqliteFunction(Name = "LEN", Arguments = 1, FuncType = FunctionType.Scalar)]
        sealed class Len : SqliteFunction
        {
            public override object Invoke(object[] a) => IsNull(a[0]) ? (object)DBNull.Value : (long)Text(a[0]).TrimEnd(' ').Length;
        }

        // Bytes: two a character (SQL CE's text is Unicode), 8 for a number.
        [SqliteFunction(Name = "DATALENGTH", Arguments = 1, FuncType = FunctionType.Scalar)]
        sealed class DataLength : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                switch (a[0])
                {
                    case null: case DBNull _: return DBNull.Value;
                    case string s: return (long)s.Length * 2;
                    case byte[] b: return (long)b.Length;
                    // Any other value, numbers of every width included, counts as 8 bytes here,
                    // where SQL CE gives the size of the value's type, such as 4 for int and 1 for
                    // bit or tinyint.
                    default: return 8L;
                }
            }
        }

        // Position (from 1) of the first text in the second, 0 when absent; case is ignored as by
        // SQL CE's collation.
        [SqliteFunction(Name = "CHARINDEX", Arguments = -1, FuncType = FunctionType.Scalar)]
        sealed class CharIndex : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                if (IsNull(a[0]) || IsNull(a[1])) return DBNull.Value;
                string find = Text(a[0]), within = Text(a[1]);
                int start = a.Length > 2 && !IsNull(a[2]) ? Math.Max(1, (int)Number(a[2])) : 1;
                if (find.Length == 0 || start > within.Length) return 0L;
                return (long)within.IndexOf(find, start - 1, StringComparison.OrdinalIgnoreCase) + 1;
            }
        }

        [SqliteFunction(Name = "TSQL_LEFT", Arguments = 2, FuncType = FunctionType.Scalar)]
        sealed class Left : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                if (IsNull(a[0]) || IsNull(a[1])) return DBNull.Value;
                string s = Text(a[0]);
                // A negative length gives an empty text here, where T-SQL stops with an invalid
                // length error. A length past the end gives the whole text, as in T-SQL.
                return s.Substring(0, (int)Math.Max(0, Math.Min(s.Length, Number(a[1]))));
            }
        }

        [SqliteFunction(Name = "TSQL_RIGHT", Arguments = 2, FuncType = FunctionType.Scalar)]
        sealed class Right : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                if (IsNull(a[0]) || IsNull(a[1])) return DBNull.Value;
                string s = Text(a[0]);
                // As in TSQL_LEFT, a negative count gives an empty text instead of T-SQL's invalid
                // length error.
                int n = (int)Math.Max(0, Math.Min(s.Length, Number(a[1])));
                return s.Substring(s.Length - n);
            }
        }

        // T-SQL's +: joins two texts, else adds (a text beside a number is read as a number).
        [SqliteFunction(Name = "TSQL_ADD", Arguments = 2, FuncType = FunctionType.Scalar)]
        sealed class Add : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                object x = a[0], y = a[1];
                if (IsNull(x) || IsNull(y)) return DBNull.Value;
                if (x is string sx && y is string sy) return sx + sy;
                // A text beside a number is parsed as a double here, so '1.5' + 1 gives 2.5, where
                // T-SQL converts the text to the number's type (int) and fails on '1.5'. Text that
                // isn't a number fails to parse here.
                if (x is string) x = double.Parse((string)x, CultureInfo.InvariantCulture);
                if (y is string) y = double.Parse((string)y, CultureInfo.InvariantCulture);
                if (x is long lx && y is long ly) return lx + ly;
                return Convert.ToDouble(x, CultureInfo.InvariantCulture) + Convert.ToDouble(y, CultureInfo.InvariantCulture);
            }
        }

        // CONVERT(bit, x): the texts 'True' and 'False' (any case) give 1 and 0, other values 1 when not zero.
        [SqliteFunction(Name = "TSQL_BIT", Arguments = 1, FuncType = FunctionType.Scalar)]
        sealed class ToBit : SqliteFunction
        {
            public override object Invoke(object[] a)
            {
                if (IsNull(a[0])) return DBNull.Value;
                if (a[0] is string s)
                {
                    s = s.Trim();
                    if (s.Equals("True", StringComparison.OrdinalIgnoreCase)) return 1L;
                    if (s.Equals("False", StringComparison.OrdinalIgnoreCase)) return 0L;
                    // Any other text gives 1 for a nonzero number and 0 otherwise, so 'abc' gives
                    // 0 here, where T-SQL's CONVERT(bit, 'abc') fails with a conversion error.
                    return double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, out double d) && d != 0 ? 1L : 0L;
                }
                return Convert.ToDouble(a[0], CultureInfo.InvariantCulture) != 0 ? 1L : 0L;
            }
        }

        [SqliteFunction(Name = "NEWID", Arguments = 0, FuncType = FunctionType.Scalar)]
        sealed class NewId : SqliteFunction
        {
            public override object Invoke(object[] a) => Guid.NewGuid().ToString();
        }
    }
}
