// Part of the stand-in for SQL Server Compact (System.Data.SqlServerCe): the one place where the SQL of the
// callers, written for SQL Server Compact, is met on SQLite, by SQLite functions (GETDATE, NEWID, LEN,
// CONVERT) and the least rewriting (TOP n, CONVERT's type, numbers written against a keyword, case-insensitive
// text and uniqueidentifier columns, en-US date literals, string +), INFORMATION_SCHEMA views filled from the
// catalog, and the ALTER TABLE forms SQLite lacks done by rebuilding the table with its rows. String literals
// other than en-US dates, and [bracketed]/"quoted" names, are never rewritten.
using System.Collections.Generic;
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
        internal static string ToSqlite(string sql, SqliteConnection cn = null)
        {
            sql = DatesAndConcatenation(sql, cn);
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
            /// <summary>
            /// Gives the local time as text to the second, where SQL Server Compact's GETDATE gives
            /// a datetime value that keeps fractions of a second.
            /// </summary>
            public override object Invoke(object[] args) { return DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture); }
        }

        [SqliteFunction(Name = "NEWID", Arguments = 0, FuncType = FunctionType.Scalar)]
        private sealed class NewId : SqliteFunction
        {
            /// <summary>
            /// Gives the GUID as lowercase hyphenated text, where SQL Server Compact's NEWID gives
            /// a uniqueidentifier value.
            /// </summary>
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
                    // Convert.ToInt64 rounds a double to the nearest whole number, ties to even,
                    // so CONVERT(int, 2.7) gives 3, where SQL Server Compact drops the fraction
                    // and gives 2; the ranges of the smaller integer types are not checked either.
                    case "int": case "bigint": case "smallint": case "tinyint": return Convert.ToInt64(Convert.ToDouble(v, inv));
                    // These come back as double, so money, decimal and numeric lose exact decimal
                    // digits and any precision and scale written with them are ignored, unlike SQL
                    // Server Compact, which keeps an exact value of the stated scale.
                    case "money": case "float": case "real": case "decimal": case "numeric": return Convert.ToDouble(v, inv);
                    // Gives text without fractions of a second rather than a datetime value.
                    case "datetime": return Convert.ToDateTime(v, inv).ToString("yyyy-MM-dd HH:mm:ss", inv);
                    default:
                        var s = Convert.ToString(v, inv);
                        return size.Length > 0 && s.Length > int.Parse(size) ? s.Substring(0, int.Parse(size)) : s;
                }
            }
        }

        private static readonly Regex UsDate = new Regex(@"^(\d{1,2})/(\d{1,2})/(\d{4})( \d{1,2}:\d{2}(:\d{2})?( ?[AP]M)?)?$", RegexOptions.IgnoreCase);

        // Splits sql into tokens: quoted literals, [names], -- comments, words, numbers, operators and spaces.
        private static List<string> Tokens(string sql)
        {
            var list = new List<string>();
            int i = 0;
            while (i < sql.Length)
            {
                char c = sql[i];
                int j = i + 1;
                if (c == '\'')
                {
                    while (j < sql.Length && !(sql[j] == '\'' && (j + 1 >= sql.Length || sql[j + 1] != '\''))) j += sql[j] == '\'' ? 2 : 1;
                    j = Math.Min(j + 1, sql.Length);
                }
                else if (c == '[') { j = sql.IndexOf(']', i); j = j < 0 ? sql.Length : j + 1; }
                else if (c == '-' && j < sql.Length && sql[j] == '-') { j = sql.IndexOf('\n', i); j = j < 0 ? sql.Length : j; }
                else if (char.IsWhiteSpace(c)) { while (j < sql.Length && char.IsWhiteSpace(sql[j])) j++; }
                else if (char.IsLetterOrDigit(c) || c == '_' || c == '@') { while (j < sql.Length && (char.IsLetterOrDigit(sql[j]) || sql[j] == '_' || sql[j] == '.' || sql[j] == '@')) j++; }
                list.Add(sql.Substring(i, j - i));
                i = j;
            }
            return list;
        }

        /// <summary>Index of the last token before k that is not blank, -1 when there is none.</summary>
        private static int Before(List<string> tokens, int k)
        {
            do k--; while (k >= 0 && tokens[k].Trim().Length == 0);
            return k;
        }

        private static bool IsLiteral(string t) { return t.Length > 1 && t[0] == '\''; }

        /// <summary>en-US date literals ("12/31/2026", "12/31/2026 1:05:00 PM") compared with a datetime column
        /// ("t.TransDate &gt;= '...'", "BETWEEN '...' AND '...'") as SQLite's date text, and + between strings as ||.</summary>
        private static string DatesAndConcatenation(string sql, SqliteConnection cn)
        {
            var tokens = Tokens(sql);
            HashSet<string> dateColumns = null;
            for (int k = 0; k < tokens.Count; k++)
            {
                string t = tokens[k];
                DateTime d;
                if (!IsLiteral(t) || !UsDate.IsMatch(t.Substring(1, t.Length - 2)) || cn == null || cn.State != ConnectionState.Open ||
                    !DateTime.TryParse(t.Substring(1, t.Length - 2), CultureInfo.GetCultureInfo("en-US"), DateTimeStyles.None, out d))
                    continue;
                int p1 = Before(tokens, k), p2 = Before(tokens, p1);
                if (p1 >= 0 && tokens[p1] == "=" && p2 >= 0 && "<>!".Contains(tokens[p2])) p2 = Before(tokens, p2);
                else if (p1 >= 0 && tokens[p1] == ">" && p2 >= 0 && tokens[p2] == "<") p2 = Before(tokens, p2);
                if (p1 >= 0 && string.Equals(tokens[p1], "AND", StringComparison.OrdinalIgnoreCase) && p2 >= 0 && IsLiteral(tokens[p2]))
                {
                    p1 = Before(tokens, p2);
                    p2 = Before(tokens, p1);
                    if (p1 < 0 || !string.Equals(tokens[p1], "BETWEEN", StringComparison.OrdinalIgnoreCase)) continue;
                }
                else if (p1 < 0 || !("=<>".Contains(tokens[p1]) || string.Equals(tokens[p1], "BETWEEN", StringComparison.OrdinalIgnoreCase))) continue;
                if (p2 < 0) continue;
                if (dateColumns == null)
                {
                    dateColumns = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
                    using (var r = Command(cn, "SELECT p.name FROM sqlite_master m JOIN pragma_table_info(m.name) p WHERE m.type = 'table' AND p.type LIKE '%date%'").ExecuteReader())
                        while (r.Read()) dateColumns.Add(r.GetString(0));
                }
                if (dateColumns.Contains(tokens[p2].Substring(tokens[p2].LastIndexOf('.') + 1).Trim('[', ']')))
                    tokens[k] = "'" + d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) + "'";
            }
            // + between strings: next to a literal, or continuing a chain already turned into ||.
            int prev = -1, prev2 = -1;
            for (int k = 0; k < tokens.Count; k++)
            {
                if (tokens[k].Trim().Length == 0) continue;
                if (tokens[k] == "+")
                {
                    int next = k + 1;
                    while (next < tokens.Count && tokens[next].Trim().Length == 0) next++;
                    // Only a + next to a quoted literal, or after one already made ||, becomes ||;
                    // two text columns joined by + stay +, which SQLite adds as numbers, where SQL
                    // Server Compact joins nvarchar values.
                    bool str = (prev >= 0 && IsLiteral(tokens[prev])) || (next < tokens.Count && IsLiteral(tokens[next])) || (prev2 >= 0 && tokens[prev2] == "||");
                    if (str) tokens[k] = "||";
                }
                prev2 = prev; prev = k;
            }
            return string.Concat(tokens);
        }

        /// <summary>Fills an attached INFORMATION_SCHEMA database from the catalog when sql reads it.</summary>
        internal static void InformationSchema(SqliteConnection cn, string sql)
        {
            if (sql.IndexOf("INFORMATION_SCHEMA", StringComparison.OrdinalIgnoreCase) < 0) return;
            bool attached = false;
            using (var r = Command(cn, "PRAGMA database_list").ExecuteReader())
                while (r.Read()) attached |= string.Equals(r.GetString(1), "INFORMATION_SCHEMA", StringComparison.OrdinalIgnoreCase);
            // The attached schema holds only these four tables with these columns, while SQL
            // Server Compact's INFORMATION_SCHEMA has more views and columns, such as
            // CHARACTER_MAXIMUM_LENGTH in COLUMNS.
            if (!attached)
                Command(cn, "ATTACH DATABASE ':memory:' AS INFORMATION_SCHEMA; " +
                    "CREATE TABLE INFORMATION_SCHEMA.TABLES (TABLE_NAME TEXT COLLATE RTRIM, TABLE_TYPE TEXT); " +
                    "CREATE TABLE INFORMATION_SCHEMA.COLUMNS (TABLE_NAME TEXT COLLATE RTRIM, COLUMN_NAME TEXT COLLATE RTRIM, ORDINAL_POSITION INT, DATA_TYPE TEXT, IS_NULLABLE TEXT); " +
                    "CREATE TABLE INFORMATION_SCHEMA.TABLE_CONSTRAINTS (TABLE_NAME TEXT COLLATE RTRIM, CONSTRAINT_NAME TEXT COLLATE RTRIM, CONSTRAINT_TYPE TEXT); " +
                    "CREATE TABLE INFORMATION_SCHEMA.INDEXES (TABLE_NAME TEXT COLLATE RTRIM, INDEX_NAME TEXT COLLATE RTRIM)").ExecuteNonQuery();
            Command(cn, "DELETE FROM INFORMATION_SCHEMA.TABLES; DELETE FROM INFORMATION_SCHEMA.COLUMNS; DELETE FROM INFORMATION_SCHEMA.TABLE_CONSTRAINTS; DELETE FROM INFORMATION_SCHEMA.INDEXES").ExecuteNonQuery();
            var tables = new List<KeyValuePair<string, string>>();
            using (var r = Command(cn, "SELECT name, sql FROM main.sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite%'").ExecuteReader())
                while (r.Read()) tables.Add(new KeyValuePair<string, string>(r.GetString(0), r.GetString(1)));
            foreach (var t in tables)
            {
                Insert(cn, "TABLES", t.Key, "TABLE");
                using (var r = Command(cn, "PRAGMA main.table_info(" + Quote(t.Key) + ")").ExecuteReader())
                    while (r.Read()) Insert(cn, "COLUMNS", t.Key, r.GetString(1), r.GetInt32(0) + 1, r.GetString(2), r.GetInt32(3) == 0 ? "YES" : "NO");
                foreach (string part in Definitions(t.Value))
                {
                    var m = Regex.Match(part, @"^CONSTRAINT\s+\[?(\w+)\]?\s+(PRIMARY\s+KEY|UNIQUE|FOREIGN\s+KEY|CHECK)", RegexOptions.IgnoreCase);
                    // Only table-level constraints written as "CONSTRAINT name ..." are listed; a
                    // PRIMARY KEY or REFERENCES written on a column, or a constraint without a
                    // name, gives no row here, where SQL Server Compact lists every constraint of
                    // the table.
                    if (m.Success) Insert(cn, "TABLE_CONSTRAINTS", t.Key, m.Groups[1].Value, Regex.Replace(m.Groups[2].Value.ToUpperInvariant(), @"\s+", " "));
                }
            }
            using (var r = Command(cn, "SELECT tbl_name, name FROM main.sqlite_master WHERE type = 'index' AND sql IS NOT NULL").ExecuteReader())
                while (r.Read()) Insert(cn, "INDEXES", r.GetString(0), r.GetString(1));
        }

        private static void Insert(SqliteConnection cn, string table, params object[] values)
        {
            var cmd = Command(cn, "INSERT INTO INFORMATION_SCHEMA." + table + " VALUES (" + string.Join(", ", Array.ConvertAll(values, v => "?")) + ")");
            foreach (object v in values) cmd.Parameters.Add(new SqliteParameter { Value = v });
            cmd.ExecuteNonQuery();
        }

        private static readonly Regex Alter = new Regex(@"^\s*ALTER\s+TABLE\s+\[?(\w+)\]?\s+(ADD\s+CONSTRAINT\s+(?<add>.+)|DROP\s+CONSTRAINT\s+\[?(?<dropc>\w+)\]?|ALTER\s+COLUMN\s+(?<alter>.+)|DROP\s+COLUMN\s+\[?(?<dropcol>\w+)\]?)\s*;?\s*$", RegexOptions.IgnoreCase | RegexOptions.Singleline);

        /// <summary>
        /// Carries out the ALTER TABLE forms SQLite lacks (ADD/DROP CONSTRAINT, ALTER COLUMN, DROP COLUMN)
        /// by rebuilding the table with its rows; false for any other statement.
        /// </summary>
        internal static bool AlterTable(SqliteConnection cn, string sql)
        {
            var m = Alter.Match(sql);
            if (!m.Success) return false;
            string table = m.Groups[1].Value, create;
            var indexes = new List<string>();
            using (var r = Command(cn, "SELECT sql FROM sqlite_master WHERE type = 'table' AND name = ? COLLATE NOCASE", table).ExecuteReader())
            {
                if (!r.Read()) throw new SqlCeException("The specified table does not exist. [ " + table + " ]");
                create = r.GetString(0);
            }
            using (var r = Command(cn, "SELECT sql FROM sqlite_master WHERE type = 'index' AND sql IS NOT NULL AND tbl_name = ? COLLATE NOCASE", table).ExecuteReader())
                while (r.Read()) indexes.Add(r.GetString(0));
            var defs = Definitions(create);
            if (m.Groups["add"].Success) defs.Add("CONSTRAINT " + m.Groups["add"].Value.Trim());
            else
            {
                string name = m.Groups["dropc"].Success ? m.Groups["dropc"].Value : m.Groups["dropcol"].Success ? m.Groups["dropcol"].Value : m.Groups["alter"].Value.Trim().Split(' ')[0].Trim('[', ']');
                int at = defs.FindIndex(d => Regex.IsMatch(d, (m.Groups["dropc"].Success ? @"^CONSTRAINT\s+\[?" : @"^\[?") + Regex.Escape(name) + @"\b", RegexOptions.IgnoreCase));
                if (at < 0) throw new SqlCeException("The column or constraint does not exist. [ " + name + " ]");
                if (m.Groups["alter"].Success) defs[at] = m.Groups["alter"].Value.Trim(); else defs.RemoveAt(at);
            }
            var keep = new List<string>();
            foreach (string d in defs)
                if (!Regex.IsMatch(d, @"^(CONSTRAINT|PRIMARY|UNIQUE|FOREIGN|CHECK)\b", RegexOptions.IgnoreCase)) keep.Add(Quote(d.Split(' ')[0].Trim('[', ']')));
            string cols = string.Join(", ", keep), temp = Quote(table + "_rebuild");
            object fk = Command(cn, "PRAGMA foreign_keys").ExecuteScalar();
            Command(cn, "PRAGMA foreign_keys = OFF").ExecuteNonQuery();
            var tx = cn.BeginTransaction();
            try
            {
                Command(cn, "CREATE TABLE " + temp + " (" + string.Join(", ", defs) + ")").ExecuteNonQuery();
                Command(cn, "INSERT INTO " + temp + " (" + cols + ") SELECT " + cols + " FROM " + Quote(table)).ExecuteNonQuery();
                Command(cn, "DROP TABLE " + Quote(table)).ExecuteNonQuery();
                Command(cn, "ALTER TABLE " + temp + " RENAME TO " + Quote(table)).ExecuteNonQuery();
                foreach (string ix in indexes) Command(cn, ix).ExecuteNonQuery();
                tx.Commit();
            }
            catch (SqliteException ex)
            {
                tx.Rollback();
                throw new SqlCeException(ex.Message);
            }
            finally { Command(cn, "PRAGMA foreign_keys = " + fk).ExecuteNonQuery(); }
            return true;
        }

        /// <summary>The column and constraint definitions of a CREATE TABLE statement, split at top-level commas.</summary>
        private static List<string> Definitions(string create)
        {
            var list = new List<string>();
            int open = create.IndexOf('('), depth = 0, start = open + 1;
            for (int i = open + 1; i < create.Length; i++)
            {
                char c = create[i];
                if (c == '(') depth++;
                else if (c == ')' && depth-- == 0) { list.Add(create.Substring(start, i - start).Trim()); break; }
                else if (c == ',' && depth == 0) { list.Add(create.Substring(start, i - start).Trim()); start = i + 1; }
            }
            return list;
        }

        private static string Quote(string name) { return "\"" + name.Replace("\"", "\"\"") + "\""; }

        private static SqliteCommand Command(SqliteConnection cn, string sql, params object[] values)
        {
            var cmd = new SqliteCommand(sql, cn);
            foreach (object v in values) cmd.Parameters.Add(new SqliteParameter { Value = v });
            return cmd;
        }
    }
}
