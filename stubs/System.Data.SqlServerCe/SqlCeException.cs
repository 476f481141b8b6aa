// Stand-in for SQL Server Compact's SqlCeException, SqlCeError and SqlCeErrorCollection
// (System.Data.SqlServerCe): carries a SQLite error in the form SQL Server Compact reports it, e.g. a broken
// foreign key as "... [ Foreign key constraint name = Contacts_Category ]".
using System.Collections;
using System.Collections.Generic;
using System.Data.Common;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    /// <summary>
    /// Each error keeps only its message, unlike SQL Server Compact's SqlCeError, which also gives
    /// NativeError, HResult, Source and the error parameters.
    /// </summary>
    public class SqlCeError
    {
        internal SqlCeError(string message) { Message = message; }
        public string Message { get; }
    }

    public sealed class SqlCeErrorCollection : IEnumerable
    {
        private readonly ArrayList errors_ = new ArrayList();
        internal void Add(SqlCeError error) { errors_.Add(error); }
        public int Count { get { return errors_.Count; } }
        public SqlCeError this[int index] { get { return (SqlCeError)errors_[index]; } }
        public IEnumerator GetEnumerator() { return errors_.GetEnumerator(); }
    }

    /// <summary>
    /// Every exception holds exactly one error, built from its own message, and has no NativeError
    /// property, which SQL Server Compact's SqlCeException offers.
    /// </summary>
    [Serializable]
    public class SqlCeException : DbException
    {
        public SqlCeException(string message) : this(message, null) { }

        public SqlCeException(string message, Exception inner) : base(message, inner)
        {
            Errors = new SqlCeErrorCollection();
            Errors.Add(new SqlCeError(message));
        }

        public SqlCeErrorCollection Errors { get; }

        /// <summary>The SqlCeException for a SQLite error that command raised; a broken foreign key is named by
        /// the constraint that the command breaks (SQLite does not say which), found among those that the
        /// statement's table takes part in.</summary>
        internal static SqlCeException From(SqliteException ex, SqlCeConnection connection, SqliteCommand command)
        {
            string sql = command?.CommandText;
            if (ex.Message.IndexOf("FOREIGN KEY constraint failed", StringComparison.OrdinalIgnoreCase) < 0 || sql == null)
                return new SqlCeException(ex.Message, ex);
            var broken = Broken(connection.Inner, command);
            var stmt = Regex.Match(sql, @"^\s*(INSERT\s+INTO|UPDATE|DELETE\s+FROM)\s+[\[""`]?(\w+)", RegexOptions.IgnoreCase);
            var verb = stmt.Groups[1].Value.ToUpperInvariant();
            var table = stmt.Groups[2].Value;
            string name = null;
            bool asParent = verb.StartsWith("DELETE");
            using (var cmd = new SqliteCommand("SELECT name, sql FROM sqlite_master WHERE type = 'table'", connection.Inner))
            using (var r = cmd.ExecuteReader())
                while (name == null && r.Read())
                    foreach (Match fk in Regex.Matches(Convert.ToString(r[1]),
                        @"CONSTRAINT\s+[\[""`]?(\w+)[\]""`]?\s+FOREIGN\s+KEY\s*\(([^)]*)\)\s*REFERENCES\s+[\[""`]?(\w+)", RegexOptions.IgnoreCase))
                    {
                        if (broken != null && !broken.Contains(Key(r[0], fk.Groups[3].Value, fk.Groups[2].Value))) continue;
                        bool parent = string.Equals(fk.Groups[3].Value, table, StringComparison.OrdinalIgnoreCase);
                        bool child = string.Equals(Convert.ToString(r[0]), table, StringComparison.OrdinalIgnoreCase);
                        if ((verb.StartsWith("DELETE") && parent) || (verb.StartsWith("INSERT") && child) || (verb == "UPDATE" && (parent || child)))
                        {
                            name = fk.Groups[1].Value;
                            asParent = parent && !child;
                            break;
                        }
                    }
            var text = asParent ? "The primary key value cannot be deleted because references to this key still exist."
                                : "A foreign key value cannot be inserted because a corresponding primary key value does not exist.";
            // When no constraint matches the failed statement, name stays null and the text ends
            // in an empty "Foreign key constraint name =", where SQL Server Compact names the
            // constraint.
            return new SqlCeException(text + " [ Foreign key constraint name = " + name + " ]", ex);
        }

        /// <summary>The foreign keys (child|parent|columns) that command breaks: it runs again with the keys'
        /// check deferred, in a savepoint rolled back after SQLite's foreign_key_check; null when it cannot run again or breaks none.</summary>
        private static HashSet<string> Broken(SqliteConnection cn, SqliteCommand command)
        {
            var found = new List<object[]>();
            using (var save = new SqliteCommand("SAVEPOINT broken_fk; PRAGMA defer_foreign_keys = ON", cn)) save.ExecuteNonQuery();
            try
            {
                command.ExecuteNonQuery();
                using (var check = new SqliteCommand("PRAGMA foreign_key_check", cn))
                using (var r = check.ExecuteReader())
                    while (r.Read()) found.Add(new[] { r[0], r[3] });
            }
            catch (SqliteException) { return null; }
            finally { using (var back = new SqliteCommand("ROLLBACK TO broken_fk; RELEASE broken_fk", cn)) back.ExecuteNonQuery(); }
            var keys = new HashSet<string>();
            foreach (var f in found)
            {
                string parent = null, columns = "";
                using (var list = new SqliteCommand("PRAGMA foreign_key_list(\"" + f[0] + "\")", cn))
                using (var r = list.ExecuteReader())
                    while (r.Read())
                        if (Convert.ToInt64(r[0]) == Convert.ToInt64(f[1])) { parent = Convert.ToString(r[2]); columns += "," + r[3]; }
                keys.Add(Key(f[0], parent, columns));
            }
            return keys.Count == 0 ? null : keys;
        }

        private static string Key(object child, string parent, string columns)
        {
            return (child + "|" + parent + "|" + Regex.Replace(columns, @"[\s\[\]""`]", "").Trim(',')).ToLowerInvariant();
        }
    }
}
