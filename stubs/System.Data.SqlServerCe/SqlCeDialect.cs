// Part of the stand-in for SQL Server Compact (System.Data.SqlServerCe): the one place where the SQL of the
// callers, written for SQL Server Compact, is met on SQLite, by SQLite functions (GETDATE, NEWID, LEN,
// CONVERT) and the least rewriting (TOP n, CONVERT's type, numbers written against a keyword, case-insensitive
// text and uniqueidentifier columns). String literals and [bracketed]/"quoted" names are never rewritten.
using System.Globalization;
using System.Text;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    internal static class SqlCeDialect
    {
        private static bool registered_;

        /// <summary>Makes the functions below known to the SQLite connections opened from now on.</summary>
        internal static void Register()
        {
            if (registered_) return;
            SqliteFunction.RegisterFunction(typeof(GetDate));
            SqliteFunction.RegisterFunction(typeof(NewId));
            SqliteFunction.RegisterFunction(typeof(Len));
            SqliteFunction.RegisterFunction(typeof(ConvertTo));
            registered_ = true;
        }

        /// <summary>The text, one statement or several separated by ";", as SQLite takes it.</summary>
        internal static string ToSqlite(string sql)
        {
            var result = new StringBuilder();
            var statement = new StringBuilder();
            // Quoted pieces are copied as they are, "--" comments left out; code is cut into statements at ";".
            foreach (Match m in Regex.Matches(sql, @"--[^\r\n]*|'(?:[^']|'')*'?|\[[^\]]*\]?|""[^""]*""?|;|[^'\[""; -]+|[\s-]"))
            {
                if (m.Value.StartsWith("--"))
                    continue;
                if (m.Value == ";")
                {
                    result.Append(Statement(statement.ToString())).Append(';');
                    statement.Clear();
                }
                else
                    statement.Append(m.Value[0] == '\'' || m.Value[0] == '[' || m.Value[0] == '"' ? "\u0001" + m.Value + "\u0002" : m.Value);
            }
            return result.Append(Statement(statement.ToString())).ToString();
        }

        private static string Statement(string s)
        {
            // Quoted pieces stand between \u0001 and \u0002 here; the rewriting only touches what is outside them.
            bool ddl = Regex.IsMatch(s, @"^\s*(CREATE|ALTER)\s+TABLE\b", RegexOptions.IgnoreCase);
            s = Regex.Replace(s, @"\u0001[^\u0002]*\u0002|[^\u0001]+", m => m.Value[0] == '\u0001' ? m.Value : Rewrite(m.Value, ddl));
            var top = Regex.Match(s, @"^(\s*SELECT\s+(?:DISTINCT\s+)?)TOP\s*\(?\s*(\d+)\s*\)?\s", RegexOptions.IgnoreCase);
            if (top.Success)
                s = top.Groups[1].Value + s.Substring(top.Length).TrimEnd() + " LIMIT " + top.Groups[2].Value;
            return s.Replace("\u0001", "").Replace("\u0002", "");
        }

        private static string Rewrite(string code, bool ddl)
        {
            // "= 1ORDER BY", "1And": a number written against a keyword gets its space.
            code = Regex.Replace(code, @"(?<![\w.@$#])(\d+(?:\.\d+)?)(?=[A-Za-z_])", "$1 ");
            // Text and uniqueidentifier columns compare without regard to case, as in SQL Server Compact.
            if (ddl)
                code = Regex.Replace(code, @"\b(n?varchar|n?char|ntext|uniqueidentifier)\b(\s*\(\s*\d+\s*\))?", "$0 COLLATE NOCASE", RegexOptions.IgnoreCase);
            // CONVERT(nvarchar(10), x): the type becomes a text argument of the CONVERT function below.
            return Regex.Replace(code, @"\bCONVERT\s*\(\s*(\w+(?:\s*\(\s*\d+\s*(?:,\s*\d+\s*)?\))?)\s*,", "CONVERT('$1',", RegexOptions.IgnoreCase);
        }

        [SqliteFunction(Name = "GETDATE", Arguments = 0, FuncType = FunctionType.Scalar)]
        private sealed class GetDate : SqliteFunction
        {
            public override object Invoke(object[] args) { return DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture); }
        }

        [SqliteFunction(Name = "NEWID", Arguments = 0, FuncType = FunctionType.Scalar)]
        private sealed class NewId : SqliteFunction
        {
            public override object Invoke(object[] args) { return Guid.NewGuid().ToString(); }
        }

        /// <summary>LEN counts the characters without the trailing blanks.</summary>
        [SqliteFunction(Name = "LEN", Arguments = 1, FuncType = FunctionType.Scalar)]
        private sealed class Len : SqliteFunction
        {
            public override object Invoke(object[] args)
            {
                return args[0] == null || args[0] is DBNull ? (object)DBNull.Value : Convert.ToString(args[0], CultureInfo.InvariantCulture).TrimEnd(' ').Length;
            }
        }

        /// <summary>CONVERT('type', value) after the rewriting above.</summary>
        [SqliteFunction(Name = "CONVERT", Arguments = 2, FuncType = FunctionType.Scalar)]
        private sealed class ConvertTo : SqliteFunction
        {
            public override object Invoke(object[] args)
            {
                var v = args[1];
                if (v == null || v is DBNull) return DBNull.Value;
                var type = Regex.Match(Convert.ToString(args[0]), @"^\w+").Value.ToLowerInvariant();
                var size = Regex.Match(Convert.ToString(args[0]), @"\(\s*(\d+)").Groups[1].Value;
                var inv = CultureInfo.InvariantCulture;
                switch (type)
                {
                    case "bit": return Convert.ToDouble(v, inv) != 0 ? 1L : 0L;
                    case "int": case "bigint": case "smallint": case "tinyint": return Convert.ToInt64(Convert.ToDouble(v, inv));
                    case "money": case "float": case "real": case "decimal": case "numeric": return Convert.ToDouble(v, inv);
                    case "datetime": return Convert.ToDateTime(v, inv).ToString("yyyy-MM-dd HH:mm:ss", inv);
                    default:
                        var s = Convert.ToString(v, inv);
                        return size.Length > 0 && s.Length > int.Parse(size) ? s.Substring(0, int.Parse(size)) : s;
                }
            }
        }
    }
}
