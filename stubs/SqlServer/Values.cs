// Stand-in for SQL Server: column types, value conversions and the T-SQL functions that SQLite lacks
// (GETDATE, CONVERT/CAST with styles, DATEADD, DATEDIFF, string +, ...), registered on each connection.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Text;
using Microsoft.Data.Sqlite;

namespace SqlServer
{
    public enum SqlType { Int, BigInt, SmallInt, TinyInt, Bit, Float, Decimal, Money, DateTime, NVarChar, VarBinary }

    public class Column
    {
        public string Name;
        public SqlType Type;
        public int Scale;
        public bool Max;
    }

    public class ResultSet
    {
        public List<Column> Columns = new List<Column>();
        public List<object[]> Rows = new List<object[]>();
    }

    public interface IOutput
    {
        void Rows(ResultSet rs);
        void Count(long rows, bool counted);
    }

    public class TsqlException : Exception
    {
        public int Number;
        public TsqlException(int number, string message) : base(message) { Number = number; }
    }

    public static class Values
    {
        public const string DateFormat = "yyyy-MM-dd HH:mm:ss.fff";
        /// <summary>The code page of the collation the login announces (SQL_Latin1_General_CP1_CI_AS).</summary>
        public static readonly Encoding Ansi = GetAnsi();

        static Encoding GetAnsi()
        {
            Encoding.RegisterProvider(CodePagesEncodingProvider.Instance);
            return Encoding.GetEncoding(1252);
        }
        static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
        /// <summary>
        /// .NET fills in today's date for the time-only formats, so '10:30' becomes today at 10:30,
        /// while SQL Server puts a time-only string on 1900-01-01.
        /// </summary>
        static readonly string[] DateFormats =
        {
            // ISO and yyyyMMdd first, then day/month/year as a Spanish login reads them
            "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss.FFFFFFF",
            "yyyy-MM-ddTHH:mm:ss", "yyyyMMdd", "yyyyMMdd HH:mm:ss", "yyyyMMdd HH:mm:ss.FFF", "yyyy/MM/dd", "yyyy/MM/dd HH:mm:ss",
            "d/M/yyyy", "d/M/yyyy H:mm", "d/M/yyyy H:mm:ss", "d/M/yyyy H:mm:ss.FFF", "d-M-yyyy", "d-M-yyyy H:mm", "d-M-yyyy H:mm:ss",
            "d-M-yyyy H:mm:ss.FFF", "d.M.yyyy", "HH:mm:ss", "HH:mm"
        };

        /// <summary>A value as SQLite stores it: long, double, string, byte[] or null.</summary>
        public static object ToSqlite(object v)
        {
            switch (v)
            {
                case null: return null;
                case DBNull _: return null;
                case bool b: return b ? 1L : 0L;
                case byte or short or int or long: return Convert.ToInt64(v);
                case float or double: return Convert.ToDouble(v);
                case decimal d: return d == decimal.Truncate(d) && Math.Abs(d) < long.MaxValue ? (object)(long)d : (double)d;
                case DateTime dt: return dt.ToString(DateFormat, Inv);
                case Guid g: return g.ToString().ToUpperInvariant();
                default: return v;
            }
        }

        public static bool TryDate(object v, out DateTime d)
        {
            d = default;
            if (v is string s)
            {
                s = s.Trim();
                return DateTime.TryParseExact(s, DateFormats, Inv, DateTimeStyles.AllowWhiteSpaces, out d);
            }
            if (v is long l) { d = new DateTime(1900, 1, 1).AddDays(l); return true; }
            if (v is double x) { d = new DateTime(1900, 1, 1).AddDays(x); return true; }
            return false;
        }

        public static DateTime Date(object v)
        {
            DateTime d;
            if (TryDate(v, out d)) return d;
            throw new TsqlException(241, "Conversion failed when converting date and/or time from character string.");
        }

        public static bool TryNumber(object v, out double x)
        {
            x = 0;
            if (v is long l) { x = l; return true; }
            if (v is double dd) { x = dd; return true; }
            if (v is string s) return double.TryParse(s.Trim(), NumberStyles.Float, Inv, out x);
            return false;
        }

        /// <summary>The .NET value a result column of type c carries (throws when it does not fit).</summary>
        public static object ToClr(object v, Column c)
        {
            if (v == null) return null;
            switch (c.Type)
            {
                case SqlType.Int: case SqlType.BigInt: case SqlType.SmallInt: case SqlType.TinyInt:
                    if (v is long) return v;
                    if (v is double dv) return (long)dv;
                    return long.Parse(((string)v).Trim(), Inv);
                case SqlType.Bit:
                    if (v is string bs) return bs.Trim().Equals("true", StringComparison.OrdinalIgnoreCase) || bs.Trim() == "1";
                    return Convert.ToDouble(v) != 0;
                case SqlType.Float:
                    if (v is string fs) return double.Parse(fs.Trim(), NumberStyles.Float, Inv);
                    return Convert.ToDouble(v);
                case SqlType.Decimal: case SqlType.Money:
                    if (v is string ds) return decimal.Parse(ds.Trim(), NumberStyles.Float, Inv);
                    if (v is double d) return (decimal)d;
                    return Convert.ToDecimal(v);
                case SqlType.DateTime:
                    if (v is string || v is long || v is double) return Date(v);
                    break;
                case SqlType.NVarChar:
                    if (v is string) return v;
                    if (v is double x) return x.ToString("R", Inv);
                    if (v is byte[] bb) return Encoding.UTF8.GetString(bb);
                    return Convert.ToString(v, Inv);
                case SqlType.VarBinary:
                    if (v is byte[]) return v;
                    if (v is string vs) return Encoding.UTF8.GetBytes(vs);
                    break;
            }
            throw new FormatException();
        }

        /// <summary>Result type from a declared column type (the T-SQL type kept in SQLite's schema).</summary>
        public static Column FromDecl(string decl)
        {
            if (string.IsNullOrEmpty(decl)) return null;
            string d = decl.ToLowerInvariant().Trim();
            int p = d.IndexOf('(');
            string name = (p < 0 ? d : d.Substring(0, p)).Trim();
            var c = new Column();
            switch (name)
            {
                case "int": case "integer": c.Type = SqlType.Int; break;
                case "bigint": c.Type = SqlType.BigInt; break;
                case "smallint": c.Type = SqlType.SmallInt; break;
                case "tinyint": c.Type = SqlType.TinyInt; break;
                case "bit": c.Type = SqlType.Bit; break;
                case "float": case "real": c.Type = SqlType.Float; break;
                case "money": case "smallmoney": c.Type = SqlType.Money; break;
                case "decimal": case "numeric":
                    c.Type = SqlType.Decimal;
                    if (p >= 0)
                    {
                        var args = d.Substring(p + 1).TrimEnd(')').Split(',');
                        if (args.Length > 1) int.TryParse(args[1].Trim(), out c.Scale);
                    }
                    break;
                case "datetime": case "smalldatetime": case "datetime2": case "date": c.Type = SqlType.DateTime; break;
                case "varbinary": case "binary": case "image": case "blob": c.Type = SqlType.VarBinary; break;
                default: c.Type = SqlType.NVarChar; break;
            }
            return c;
        }

        public static bool IsDateType(string type)
        {
            string t = type.ToLowerInvariant();
            return t.StartsWith("date") || t.StartsWith("smalldatetime");
        }

        public static bool IsTextType(string type)
        {
            string t = type.ToLowerInvariant();
            return t.Contains("char") || t.Contains("text") || t == "xml" || t == "uniqueidentifier" || t == "sysname";
        }

        // ---- functions and collations for a connection ----

        public static void Register(SqliteConnection c, Session s)
        {
            c.CreateCollation("CI", (a, b) => string.Compare(a.TrimEnd(), b.TrimEnd(), StringComparison.OrdinalIgnoreCase));
            c.CreateCollation("DT", (a, b) =>
            {
                DateTime x, y;
                if (TryDate(a, out x) && TryDate(b, out y)) return x.CompareTo(y);
                return string.CompareOrdinal(a, b);
            });
            c.CreateFunction("like", (string pattern, string v) => Like(pattern, v, null));
            c.CreateFunction("like", (string pattern, string v, string escape) => Like(pattern, v, escape));
            c.CreateFunction("GETDATE", () => DateTime.Now.ToString(DateFormat, Inv), false);
            c.CreateFunction("GETUTCDATE", () => DateTime.UtcNow.ToString(DateFormat, Inv), false);
            // Gives the same millisecond text as GETDATE, whereas SQL Server's SYSDATETIME returns
            // datetime2(7) with 100-nanosecond precision.
            c.CreateFunction("SYSDATETIME", () => DateTime.Now.ToString(DateFormat, Inv), false);
            c.CreateFunction("NEWID", () => Guid.NewGuid().ToString().ToUpperInvariant(), false);
            c.CreateFunction("DB_NAME", () => s.Database, false);
            c.CreateFunction("DB_ID", (string name) => s.Server.DbId(name), false);
            c.CreateFunction("HOST_NAME", () => s.HostName, false);
            c.CreateFunction("SUSER_SNAME", () => s.Login, false);
            c.CreateFunction("APP_NAME", () => s.Program, false);
            c.CreateFunction("__date", (object v, long dateOnly) =>
            {
                DateTime d;
                if (!(v is string) || !TryDate(v, out d)) return v;
                return (dateOnly == 1 ? d.Date : d).ToString(DateFormat, Inv);
            });
            c.CreateFunction("__add", (object a, object b) => Add(a, b));
            c.CreateFunction("__convert", (string type, object v) => ConvertTo(type, v, -1));
            c.CreateFunction("__convert", (string type, object v, long style) => ConvertTo(type, v, (int)style));
            // A negative length is clamped to zero here and gives an empty string, while SQL
            // Server's LEFT and RIGHT raise an invalid length error.
            c.CreateFunction("__left", (string v, long n) => v == null ? null : v.Substring(0, (int)Math.Min(Math.Max(n, 0), v.Length)));
            c.CreateFunction("__right", (string v, long n) => v == null ? null : v.Substring(v.Length - (int)Math.Min(Math.Max(n, 0), v.Length)));
            c.CreateFunction("LEN", (string v) => v == null ? (long?)null : v.TrimEnd(' ').Length);
            // Text always counts two bytes per character and numbers count the bytes of their
            // text, unlike SQL Server, which gives one byte per character for varchar and the
            // storage size for numbers (4 for an int).
            c.CreateFunction("DATALENGTH", (object v) => v == null ? (long?)null : v is byte[] b ? b.Length : Encoding.Unicode.GetByteCount(Convert.ToString(v, Inv)));
            c.CreateFunction("CHARINDEX", (string find, string v) => find == null || v == null ? (long?)null : v.IndexOf(find, StringComparison.OrdinalIgnoreCase) + 1);
            c.CreateFunction("CHARINDEX", (string find, string v, long start) => find == null || v == null ? (long?)null
                : v.IndexOf(find, (int)Math.Min(Math.Max(start - 1, 0), v.Length), StringComparison.OrdinalIgnoreCase) + 1);
            // A negative count gives an empty string here, while SQL Server's REPLICATE and SPACE
            // return NULL.
            c.CreateFunction("REPLICATE", (string v, long n) => v == null ? null : new StringBuilder().Insert(0, v, (int)Math.Max(n, 0)).ToString());
            c.CreateFunction("SPACE", (long n) => new string(' ', (int)Math.Max(n, 0)));
            // A number wider than the length is returned in full here, while SQL Server's STR
            // fills the result with asterisks, so STR(12345, 3) gives '***' there.
            c.CreateFunction("STR", (double v) => v.ToString("0", Inv).PadLeft(10));
            c.CreateFunction("STR", (double v, long len) => v.ToString("0", Inv).PadLeft((int)len));
            c.CreateFunction("STR", (double v, long len, long dec) => v.ToString("F" + dec, Inv).PadLeft((int)len));
            // Only text that double.TryParse accepts counts, so ISNUMERIC('$1') and ISNUMERIC('-')
            // give 0 here but 1 in SQL Server.
            c.CreateFunction("ISNUMERIC", (object v) => { double x; return v != null && TryNumber(v, out x) ? 1L : 0L; });
            c.CreateFunction("ISDATE", (object v) => { DateTime x; return v is string && TryDate(v, out x) ? 1L : 0L; });
            c.CreateFunction("CEILING", (double v) => Math.Ceiling(v));
            c.CreateFunction("FLOOR", (double v) => Math.Floor(v));
            c.CreateFunction("POWER", (double a, double b) => Math.Pow(a, b));
            c.CreateFunction("SQUARE", (double a) => a * a);
            // A negative argument gives NaN here, while SQL Server raises an invalid floating
            // point operation error.
            c.CreateFunction("SQRT", (double a) => Math.Sqrt(a));
            c.CreateFunction("YEAR", (object v) => v == null ? (long?)null : Date(v).Year);
            c.CreateFunction("MONTH", (object v) => v == null ? (long?)null : Date(v).Month);
            c.CreateFunction("DAY", (object v) => v == null ? (long?)null : Date(v).Day);
            c.CreateFunction("DATEADD", (string part, double n, object v) => v == null ? null : DateAdd(part, n, Date(v)).ToString(DateFormat, Inv));
            c.CreateFunction("DATEDIFF", (string part, object a, object b) => a == null || b == null ? (long?)null : DateDiff(part, Date(a), Date(b)));
            c.CreateFunction("DATEPART", (string part, object v) => v == null ? (long?)null : DatePart(part, Date(v)));
            c.CreateFunction("DATENAME", (string part, object v) => v == null ? null : DateName(part, Date(v)));
            // Every non-binary value is hashed as code page 1252 bytes, while SQL Server hashes
            // nvarchar input as UTF-16 bytes, so HASHBYTES('SHA1', N'abc') differs from SQL
            // Server's result. SQL Server also accepts MD2 and MD4, which throw here.
            c.CreateFunction("HASHBYTES", (string alg, object v) => v == null ? null : Hash(alg, v is byte[] b ? b : Ansi.GetBytes(Convert.ToString(v, Inv))));
            // The output layout differs from SQL Server's ENCRYPTBYPASSPHRASE, so data encrypted
            // here cannot be decrypted by SQL Server, nor the reverse.
            c.CreateFunction("ENCRYPTBYPASSPHRASE", (string pass, object v) => v == null ? null : Crypt(pass, v is byte[] b ? b : Encoding.UTF8.GetBytes(Convert.ToString(v, Inv)), true));
            c.CreateFunction("DECRYPTBYPASSPHRASE", (string pass, object v) => v is byte[] b ? Crypt(pass, b, false) : null);
            // A NULL argument reaches Date and raises error 241 here, while SQL Server's EOMONTH
            // returns NULL.
            c.CreateFunction("EOMONTH", (object v) => { var d = Date(v); return new DateTime(d.Year, d.Month, 1).AddMonths(1).AddDays(-1).ToString(DateFormat, Inv); });
        }

        static readonly Dictionary<string, System.Text.RegularExpressions.Regex> likes = new Dictionary<string, System.Text.RegularExpressions.Regex>();

        /// <summary>T-SQL LIKE: % _ [abc] [^abc], without regard to case (also for accented letters).</summary>
        static long? Like(string pattern, string v, string escape)
        {
            if (pattern == null || v == null) return null;
            System.Text.RegularExpressions.Regex re;
            lock (likes)
            {
                if (!likes.TryGetValue(pattern + "\0" + escape, out re))
                {
                    var sb = new StringBuilder("^");
                    for (int i = 0; i < pattern.Length; i++)
                    {
                        char ch = pattern[i];
                        if (escape != null && escape.Length == 1 && ch == escape[0] && i + 1 < pattern.Length) sb.Append(System.Text.RegularExpressions.Regex.Escape(pattern[++i].ToString()));
                        else if (ch == '%') sb.Append(".*");
                        else if (ch == '_') sb.Append('.');
                        else if (ch == '[' && pattern.IndexOf(']', i + 1) > i + 1)
                        {
                            int end = pattern.IndexOf(']', i + 1);
                            string set = pattern.Substring(i + 1, end - i - 1);
                            sb.Append('[').Append(set.StartsWith("^") ? "^" + set.Substring(1).Replace("\\", "\\\\") : set.Replace("\\", "\\\\")).Append(']');
                            i = end;
                        }
                        else sb.Append(System.Text.RegularExpressions.Regex.Escape(ch.ToString()));
                    }
                    re = new System.Text.RegularExpressions.Regex(sb.Append('$').ToString(), System.Text.RegularExpressions.RegexOptions.IgnoreCase | System.Text.RegularExpressions.RegexOptions.Singleline | System.Text.RegularExpressions.RegexOptions.CultureInvariant);
                    likes[pattern + "\0" + escape] = re;
                }
            }
            return re.IsMatch(v) ? 1 : 0;
        }

        static byte[] Hash(string alg, byte[] data)
        {
            switch (alg.ToUpperInvariant())
            {
                case "MD5": return System.Security.Cryptography.MD5.HashData(data);
                case "SHA1": case "SHA": return System.Security.Cryptography.SHA1.HashData(data);
                case "SHA2_256": return System.Security.Cryptography.SHA256.HashData(data);
                case "SHA2_512": return System.Security.Cryptography.SHA512.HashData(data);
                default: throw new TsqlException(50000, "HASHBYTES algorithm " + alg + " is not supported.");
            }
        }

        /// <summary>ENCRYPTBYPASSPHRASE / DECRYPTBYPASSPHRASE: AES-GCM under a key hashed from the passphrase (nonce,
        /// tag, then the data); a wrong passphrase or data not encrypted so decrypts to NULL, as in SQL Server.</summary>
        static byte[] Crypt(string pass, byte[] data, bool encrypt)
        {
            using (var aes = new System.Security.Cryptography.AesGcm(System.Security.Cryptography.SHA256.HashData(Encoding.UTF8.GetBytes(pass ?? "")), 16))
            {
                if (encrypt)
                {
                    var r = new byte[28 + data.Length];
                    System.Security.Cryptography.RandomNumberGenerator.Fill(r.AsSpan(0, 12));
                    aes.Encrypt(r.AsSpan(0, 12), data, r.AsSpan(28), r.AsSpan(12, 16));
                    return r;
                }
                if (data.Length < 28) return null;
                var plain = new byte[data.Length - 28];
                try { aes.Decrypt(data.AsSpan(0, 12), data.AsSpan(28), data.AsSpan(12, 16), plain); }
                catch (System.Security.Cryptography.CryptographicException) { return null; }
                return plain;
            }
        }

        /// <summary>T-SQL '+': strings concatenate, numbers add, date + number adds days, NULL wins.</summary>
        public static object Add(object a, object b)
        {
            if (a == null || b == null) return null;
            if (a is string sa && b is string sb) return sa + sb;
            if (a is byte[] || b is byte[]) return null;
            if (a is string || b is string)
            {
                string s = a as string ?? (string)b;
                object other = a is string ? b : a;
                DateTime d;
                if (TryDate(s, out d) && s.Contains("-")) return d.AddDays(Convert.ToDouble(other)).ToString(DateFormat, Inv);
                double x;
                if (!TryNumber(s, out x))
                    throw new TsqlException(245, "Conversion failed when converting the varchar value '" + s + "' to data type int.");
                if (other is long ol && x == Math.Floor(x) && !s.Contains(".")) return ol + (long)x;
                return Convert.ToDouble(other) + x;
            }
            if (a is long la && b is long lb) return la + lb;
            return Convert.ToDouble(a) + Convert.ToDouble(b);
        }

        /// <summary>CONVERT(type, value[, style]) and CAST(value AS type).</summary>
        public static object ConvertTo(string type, object v, int style)
        {
            if (v == null) return null;
            string t = type.ToLowerInvariant();
            int p = t.IndexOf('(');
            string name = p < 0 ? t : t.Substring(0, p);
            int length = -1;
            if (p >= 0) int.TryParse(t.Substring(p + 1).Split(',', ')')[0], out length);
            switch (name)
            {
                // No range check is made, so CONVERT(tinyint, 300) gives 300 here, while SQL
                // Server raises an arithmetic overflow error.
                case "int": case "bigint": case "smallint": case "tinyint":
                {
                    if (v is long) return v;
                    if (v is double d) return (long)Math.Truncate(d);
                    if (v is string s)
                    {
                        long l;
                        if (long.TryParse(s.Trim(), NumberStyles.Integer, Inv, out l)) return l;
                        throw new TsqlException(245, "Conversion failed when converting the varchar value '" + s + "' to data type int.");
                    }
                    return v;
                }
                case "bit":
                {
                    // Text other than 'true' or a number becomes 0 here, while SQL Server fails
                    // with a conversion error, for example on CONVERT(bit, 'abc').
                    if (v is string s) return s.Trim().Equals("true", StringComparison.OrdinalIgnoreCase) || s.Trim() == "1" ? 1L : 0L;
                    return Convert.ToDouble(v) != 0 ? 1L : 0L;
                }
                case "decimal": case "numeric": case "money": case "smallmoney": case "float": case "real":
                {
                    double x;
                    if (v is byte[] || !TryNumber(v, out x))
                        throw new TsqlException(8114, "Error converting data type varchar to numeric.");
                    if (name == "decimal" || name == "numeric")
                    {
                        var args = p < 0 ? new string[0] : t.Substring(p + 1).TrimEnd(')').Split(',');
                        int scale = args.Length > 1 ? int.Parse(args[1].Trim(), Inv) : 0;
                        x = Math.Round(x, scale, MidpointRounding.AwayFromZero);
                        if (scale == 0) return (long)x;
                    }
                    return x;
                }
                case "datetime": case "smalldatetime": case "datetime2": case "date":
                {
                    DateTime d;
                    if (v is string s && style > 0)
                    {
                        string f = style == 103 ? "d/M/yyyy" : style == 105 ? "d-M-yyyy" : style == 101 ? "M/d/yyyy" : style == 112 ? "yyyyMMdd" : null;
                        // Only the text before the first space is read with the style, so any time
                        // part is dropped, while SQL Server keeps the time for these styles.
                        if (f == null || !DateTime.TryParseExact(s.Trim().Split(' ')[0], f, Inv, DateTimeStyles.None, out d)) d = Date(v);
                    }
                    else d = Date(v);
                    if (name == "date") d = d.Date;
                    return d.ToString(DateFormat, Inv);
                }
                case "time":
                    return Date(v).ToString("HH:mm:ss", Inv);
                case "varbinary": case "binary": case "image":
                    return v is string bs ? Encoding.UTF8.GetBytes(bs) : v;
                default:
                {
                    // A double becomes text with up to twelve decimals, or round-trip digits for
                    // styles 1 and 2, while SQL Server style 0 writes at most six significant
                    // digits and switches to scientific notation, giving '1.23457e+006' for
                    // 1234567e0.
                    string s;
                    DateTime d;
                    if (v is string vs && style >= 0 && vs.Length >= 10 && vs[4] == '-' && TryDate(vs, out d)) s = FormatDate(d, style);
                    else if (v is double x) s = x.ToString(style == 1 || style == 2 ? "R" : "0.############", Inv);
                    else if (v is byte[] b) s = Encoding.UTF8.GetString(b);
                    else s = Convert.ToString(v, Inv);
                    if (length < 0 && p < 0) length = 30;
                    if (length > 0 && s.Length > length) s = s.Substring(0, length);
                    return s;
                }
            }
        }

        static string FormatDate(DateTime d, int style)
        {
            switch (style)
            {
                case 1: return d.ToString("MM/dd/yy", Inv);
                case 101: return d.ToString("MM/dd/yyyy", Inv);
                case 3: return d.ToString("dd/MM/yy", Inv);
                case 103: return d.ToString("dd/MM/yyyy", Inv);
                case 5: return d.ToString("dd-MM-yy", Inv);
                case 105: return d.ToString("dd-MM-yyyy", Inv);
                case 8: case 108: return d.ToString("HH:mm:ss", Inv);
                case 112: return d.ToString("yyyyMMdd", Inv);
                case 120: return d.ToString("yyyy-MM-dd HH:mm:ss", Inv);
                case 121: return d.ToString("yyyy-MM-dd HH:mm:ss.fff", Inv);
                case 126: return d.ToString("yyyy-MM-ddTHH:mm:ss.fff", Inv);
                case 22: return d.ToString("MM/dd/yy hh:mm:ss tt", Inv);
                case 23: return d.ToString("yyyy-MM-dd", Inv);
                // Unknown styles fall back to style 0 here, while SQL Server rejects them with an
                // error. The day is also not padded to two characters as in SQL Server, where 1
                // January 2020 at midnight gives 'Jan  1 2020 12:00AM'.
                default: return d.ToString("MMM d yyyy h:mmtt", Inv);
            }
        }

        static string Part(string part)
        {
            switch (part.ToLowerInvariant())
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
                default: throw new TsqlException(155, "'" + part + "' is not a recognized datepart option.");
            }
        }

        static DateTime DateAdd(string part, double n, DateTime d)
        {
            int k = (int)n;
            switch (Part(part))
            {
                case "year": return d.AddYears(k);
                case "quarter": return d.AddMonths(3 * k);
                case "month": return d.AddMonths(k);
                case "week": return d.AddDays(7 * k);
                case "hour": return d.AddHours(k);
                case "minute": return d.AddMinutes(k);
                case "second": return d.AddSeconds(k);
                case "millisecond": return d.AddMilliseconds(k);
                default: return d.AddDays(k);
            }
        }

        static long DateDiff(string part, DateTime a, DateTime b)
        {
            switch (Part(part))
            {
                case "year": return b.Year - a.Year;
                case "quarter": return (b.Year - a.Year) * 4 + (b.Month - 1) / 3 - (a.Month - 1) / 3;
                case "month": return (b.Year - a.Year) * 12 + b.Month - a.Month;
                case "week": return ((long)(b.Date - a.Date).TotalDays + (int)a.DayOfWeek) / 7;
                case "hour": return (Trunc(b, TimeSpan.TicksPerHour) - Trunc(a, TimeSpan.TicksPerHour)) / TimeSpan.TicksPerHour;
                case "minute": return (Trunc(b, TimeSpan.TicksPerMinute) - Trunc(a, TimeSpan.TicksPerMinute)) / TimeSpan.TicksPerMinute;
                case "second": return (Trunc(b, TimeSpan.TicksPerSecond) - Trunc(a, TimeSpan.TicksPerSecond)) / TimeSpan.TicksPerSecond;
                case "millisecond": return (long)(b - a).TotalMilliseconds;
                default: return (long)(b.Date - a.Date).TotalDays;
            }
        }

        static long Trunc(DateTime d, long unit) { return d.Ticks - d.Ticks % unit; }

        static long DatePart(string part, DateTime d)
        {
            switch (Part(part))
            {
                case "year": return d.Year;
                case "quarter": return (d.Month - 1) / 3 + 1;
                case "month": return d.Month;
                case "dayofyear": return d.DayOfYear;
                case "week": return (d.DayOfYear + (int)new DateTime(d.Year, 1, 1).DayOfWeek - 1) / 7 + 1;
                // Sunday is always 1 here, while SQL Server's weekday numbering follows SET
                // DATEFIRST and the login language.
                case "weekday": return (int)d.DayOfWeek + 1;
                case "hour": return d.Hour;
                case "minute": return d.Minute;
                case "second": return d.Second;
                case "millisecond": return d.Millisecond;
                default: return d.Day;
            }
        }

        static string DateName(string part, DateTime d)
        {
            switch (Part(part))
            {
                // Month and weekday names are always English from the invariant culture, while SQL
                // Server gives them in the session language.
                case "month": return d.ToString("MMMM", Inv);
                case "weekday": return d.ToString("dddd", Inv);
                default: return DatePart(part, d).ToString(Inv);
            }
        }
    }
}
