// Stand-in for SQL Server: the built-in functions and collations of T-SQL that the programs' SQL uses, added to
// SQLite (GETDATE, SYSDATETIME, FORMAT, NEWID, SERVERPROPERTY, LEN, CHARINDEX, DATEDIFF, DATEADD, YEAR/MONTH/DAY, LEFT/RIGHT, CONVERT/CAST with styles,
// the Japanese_CI_AS collation and a date collation for datetime columns).
using System;
using System.Globalization;
using Mono.Data.Sqlite;

namespace SqlServerStandIn
{
    static class SqlFunctions
    {
        public const string DateFormat = "yyyy-MM-dd HH:mm:ss.fff";
        static bool registered;

        public static void RegisterAll()
        {
            if (registered) return;
            registered = true;
            foreach (var t in typeof(SqlFunctions).Assembly.GetTypes())
                if (t.IsSubclassOf(typeof(SqliteFunction))) SqliteFunction.RegisterFunction(t);
        }

        static readonly string[] Formats = {
            "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss.FFFFFFF",
            "yyyy/M/d H:m:s.FFFFFFF", "yyyy/M/d H:m:s", "yyyy/M/d H:m", "yyyy/M/d", "yyyy-M-d H:m:s", "yyyy-M-d", "yyyyMMdd", "yyyyMMdd HH:mm:ss" };

        /// <summary>Reads a date the way SQL Server converts text to datetime.</summary>
        public static bool TryDate(object v, out DateTime d)
        {
            d = DateTime.MinValue;
            if (v == null || v is DBNull) return false;
            if (v is DateTime) { d = (DateTime)v; return true; }
            string s = Convert.ToString(v, CultureInfo.InvariantCulture).Trim();
            if (s.Length < 8) return false;
            if (DateTime.TryParseExact(s, Formats, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, out d)) return true;
            return char.IsDigit(s[0]) && DateTime.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, out d);
        }

        public static object DateText(object v)
        {
            DateTime d;
            return TryDate(v, out d) ? (object)d.ToString(DateFormat, CultureInfo.InvariantCulture) : v;
        }

        public static string TypeName(object t) { return Convert.ToString(t).Trim().ToLowerInvariant(); }

        /// <summary>CONVERT(type, value[, style]) and CAST(value AS type).</summary>
        public static object Convert_(string type, object v, int style)
        {
            if (v == null || v is DBNull) return DBNull.Value;
            string baseType = type;
            int len = -1;
            int p = type.IndexOf('(');
            if (p >= 0)
            {
                baseType = type.Substring(0, p).Trim();
                int.TryParse(type.Substring(p + 1).TrimEnd(')', ' '), out len);
            }
            baseType = baseType.Trim('[', ']');
            DateTime d;
            switch (baseType)
            {
                case "datetime": case "smalldatetime": case "date": case "datetime2":
                    if (TryDate(v, out d)) return (baseType == "date" ? d.Date : d).ToString(DateFormat, CultureInfo.InvariantCulture);
                    throw new SqliteException("Conversion failed when converting date and/or time from character string.");
                case "int": case "bigint": case "smallint": case "tinyint":
                    return Convert.ToInt64(Math.Truncate(Convert.ToDecimal(v, CultureInfo.InvariantCulture)));
                case "float": case "real": case "decimal": case "numeric": case "money":
                    return Convert.ToDouble(v, CultureInfo.InvariantCulture);
                case "varchar": case "nvarchar": case "char": case "nchar": case "text": case "ntext":
                    string s;
                    if (style >= 0 && (v is DateTime || (v is string && TryDate(v, out d))))
                    {
                        TryDate(v, out d);
                        s = DateStyle(d, style);
                    }
                    else s = v is double ? ((double)v).ToString(CultureInfo.InvariantCulture) : Convert.ToString(v, CultureInfo.InvariantCulture);
                    if (len < 0 && p < 0) len = 30;
                    return len > 0 && s.Length > len ? s.Substring(0, len) : s;
                default:
                    return v;
            }
        }

        static string DateStyle(DateTime d, int style)
        {
            string f;
            switch (style)
            {
                case 1: f = "MM/dd/yy"; break;
                case 101: f = "MM/dd/yyyy"; break;
                case 11: f = "yy/MM/dd"; break;
                case 111: f = "yyyy/MM/dd"; break;
                case 12: f = "yyMMdd"; break;
                case 112: f = "yyyyMMdd"; break;
                case 8: case 108: f = "HH:mm:ss"; break;
                case 20: case 120: f = "yyyy-MM-dd HH:mm:ss"; break;
                case 23: f = "yyyy-MM-dd"; break;
                case 24: f = "HH:mm:ss"; break;
                default: f = "yyyy-MM-dd HH:mm:ss.fff"; break; // 21, 121, 25, 0 ...
            }
            return d.ToString(f, CultureInfo.InvariantCulture);
        }

        static string Part(object p) { return TypeName(p).Trim('\'', '[', ']'); }

        public static object DateDiff(object part, object a, object b)
        {
            DateTime x, y;
            if (!TryDate(a, out x) || !TryDate(b, out y)) return DBNull.Value;
            switch (Part(part))
            {
                case "year": case "yy": case "yyyy": return (long)(y.Year - x.Year);
                case "month": case "mm": case "m": return (long)((y.Year - x.Year) * 12 + y.Month - x.Month);
                case "day": case "dd": case "d": return (long)(y.Date - x.Date).TotalDays;
                case "hour": case "hh": return (long)((y - x).TotalHours);
                case "minute": case "mi": case "n": return (long)((y - x).TotalMinutes);
                default: return (long)((y - x).TotalSeconds);
            }
        }

        public static object DateAdd(object part, object n, object a)
        {
            DateTime x;
            if (!TryDate(a, out x)) return DBNull.Value;
            int k = Convert.ToInt32(n, CultureInfo.InvariantCulture);
            switch (Part(part))
            {
                case "year": case "yy": case "yyyy": x = x.AddYears(k); break;
                case "month": case "mm": case "m": x = x.AddMonths(k); break;
                case "day": case "dd": case "d": x = x.AddDays(k); break;
                case "hour": case "hh": x = x.AddHours(k); break;
                case "minute": case "mi": case "n": x = x.AddMinutes(k); break;
                default: x = x.AddSeconds(k); break;
            }
            return x.ToString(DateFormat, CultureInfo.InvariantCulture);
        }
    }

    [SqliteFunction(Name = "SQLDATE", FuncType = FunctionType.Collation)]
    public sealed class DateCollation : SqliteFunction
    {
        public override int Compare(string a, string b)
        {
            DateTime x, y;
            if (SqlFunctions.TryDate(a, out x) && SqlFunctions.TryDate(b, out y)) return x.CompareTo(y);
            return string.CompareOrdinal(a, b);
        }
    }

    [SqliteFunction(Name = "Japanese_CI_AS", FuncType = FunctionType.Collation)]
    public sealed class JapaneseCiAs : SqliteFunction
    {
        static readonly CompareInfo Ja = CultureInfo.GetCultureInfo("ja-JP").CompareInfo;
        public override int Compare(string a, string b)
        {
            return Ja.Compare(a, b, CompareOptions.IgnoreCase | CompareOptions.IgnoreKanaType | CompareOptions.IgnoreWidth);
        }
    }

    [SqliteFunction(Name = "sqldate", Arguments = 1, FuncType = FunctionType.Scalar)]
    public sealed class SqlDate : SqliteFunction { public override object Invoke(object[] a) { return SqlFunctions.DateText(a[0]); } }

    [SqliteFunction(Name = "getdate", Arguments = 0, FuncType = FunctionType.Scalar)]
    public sealed class GetDate : SqliteFunction { public override object Invoke(object[] a) { return DateTime.Now.ToString(SqlFunctions.DateFormat, CultureInfo.InvariantCulture); } }

    [SqliteFunction(Name = "sysdatetime", Arguments = 0, FuncType = FunctionType.Scalar)]
    public sealed class SysDateTime : SqliteFunction { public override object Invoke(object[] a) { return DateTime.Now.ToString(SqlFunctions.DateFormat, CultureInfo.InvariantCulture); } }

    /// <summary>FORMAT(value, format[, culture]): a date or a number through .NET's format string.</summary>
    [SqliteFunction(Name = "tsql_format", Arguments = -1, FuncType = FunctionType.Scalar)]
    public sealed class FormatFn : SqliteFunction
    {
        public override object Invoke(object[] a)
        {
            if (a.Length < 2 || a[0] == null || a[0] is DBNull) return DBNull.Value;
            string f = Convert.ToString(a[1], CultureInfo.InvariantCulture);
            DateTime d;
            if (SqlFunctions.TryDate(a[0], out d)) return d.ToString(f, CultureInfo.InvariantCulture);
            double x;
            if (double.TryParse(Convert.ToString(a[0], CultureInfo.InvariantCulture), NumberStyles.Any, CultureInfo.InvariantCulture, out x)) return x.ToString(f, CultureInfo.InvariantCulture);
            return a[0];
        }
    }

    [SqliteFunction(Name = "newid", Arguments = 0, FuncType = FunctionType.Scalar)]
    public sealed class NewId : SqliteFunction { public override object Invoke(object[] a) { return Guid.NewGuid().ToString().ToUpperInvariant(); } }

    /// <summary>SERVERPROPERTY: the product version; no FILESTREAM (level 0); NULL for what the stand-in does not know.</summary>
    [SqliteFunction(Name = "serverproperty", Arguments = 1, FuncType = FunctionType.Scalar)]
    public sealed class ServerProperty : SqliteFunction
    {
        public override object Invoke(object[] a)
        {
            switch (SqlFunctions.TypeName(a[0]))
            {
                case "productversion": return "11.0.0.0";
                case "filestreameffectivelevel": case "filestreamconfiguredlevel": return 0L;
                case "servername": return Environment.MachineName;
                default: return DBNull.Value;
            }
        }
    }

    [SqliteFunction(Name = "len", Arguments = 1, FuncType = FunctionType.Scalar)]
    public sealed class Len : SqliteFunction
    {
        public override object Invoke(object[] a) { return a[0] is DBNull ? (object)DBNull.Value : (long)Convert.ToString(a[0], CultureInfo.InvariantCulture).TrimEnd(' ').Length; }
    }

    [SqliteFunction(Name = "charindex", Arguments = -1, FuncType = FunctionType.Scalar)]
    public sealed class CharIndex : SqliteFunction
    {
        public override object Invoke(object[] a)
        {
            if (a[0] is DBNull || a[1] is DBNull) return DBNull.Value;
            int start = a.Length > 2 ? Math.Max(1, Convert.ToInt32(a[2])) : 1;
            string s = Convert.ToString(a[1], CultureInfo.InvariantCulture);
            if (start > s.Length) return 0L;
            return (long)(s.IndexOf(Convert.ToString(a[0], CultureInfo.InvariantCulture), start - 1, StringComparison.OrdinalIgnoreCase) + 1);
        }
    }

    [SqliteFunction(Name = "tsql_left", Arguments = 2, FuncType = FunctionType.Scalar)]
    public sealed class Left : SqliteFunction
    {
        public override object Invoke(object[] a)
        {
            if (a[0] is DBNull) return DBNull.Value;
            string s = Convert.ToString(a[0], CultureInfo.InvariantCulture); int n = Convert.ToInt32(a[1]);
            return n >= s.Length ? s : s.Substring(0, Math.Max(0, n));
        }
    }

    [SqliteFunction(Name = "tsql_right", Arguments = 2, FuncType = FunctionType.Scalar)]
    public sealed class Right : SqliteFunction
    {
        public override object Invoke(object[] a)
        {
            if (a[0] is DBNull) return DBNull.Value;
            string s = Convert.ToString(a[0], CultureInfo.InvariantCulture); int n = Convert.ToInt32(a[1]);
            return n >= s.Length ? s : s.Substring(s.Length - Math.Max(0, n));
        }
    }

    [SqliteFunction(Name = "tsql_convert", Arguments = -1, FuncType = FunctionType.Scalar)]
    public sealed class ConvertFn : SqliteFunction
    {
        public override object Invoke(object[] a)
        {
            return SqlFunctions.Convert_(SqlFunctions.TypeName(a[0]), a[1], a.Length > 2 && !(a[2] is DBNull) ? Convert.ToInt32(a[2]) : -1);
        }
    }

    [SqliteFunction(Name = "datediff", Arguments = 3, FuncType = FunctionType.Scalar)]
    public sealed class DateDiffFn : SqliteFunction { public override object Invoke(object[] a) { return SqlFunctions.DateDiff(a[0], a[1], a[2]); } }

    [SqliteFunction(Name = "dateadd", Arguments = 3, FuncType = FunctionType.Scalar)]
    public sealed class DateAddFn : SqliteFunction { public override object Invoke(object[] a) { return SqlFunctions.DateAdd(a[0], a[1], a[2]); } }

    [SqliteFunction(Name = "year", Arguments = 1, FuncType = FunctionType.Scalar)]
    public sealed class YearFn : SqliteFunction { public override object Invoke(object[] a) { DateTime d; return SqlFunctions.TryDate(a[0], out d) ? (object)(long)d.Year : DBNull.Value; } }

    [SqliteFunction(Name = "month", Arguments = 1, FuncType = FunctionType.Scalar)]
    public sealed class MonthFn : SqliteFunction { public override object Invoke(object[] a) { DateTime d; return SqlFunctions.TryDate(a[0], out d) ? (object)(long)d.Month : DBNull.Value; } }

    [SqliteFunction(Name = "day", Arguments = 1, FuncType = FunctionType.Scalar)]
    public sealed class DayFn : SqliteFunction { public override object Invoke(object[] a) { DateTime d; return SqlFunctions.TryDate(a[0], out d) ? (object)(long)d.Day : DBNull.Value; } }
}
