// Stand-in for SQL Server Compact's SqlCeConnection (System.Data.SqlServerCe): opens the database file as a
// SQLite file through Mono.Data.Sqlite. The password is accepted and not used (SQLite keeps no password).
using System.Data.Common;
using System.IO;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    public sealed class SqlCeConnection : IDisposable
    {
        internal readonly SqliteConnection Inner;

        public SqlCeConnection(string connectionString)
        {
            DataSource = FilePath(connectionString);
            Inner = new SqliteConnection("Data Source=" + DataSource + ";BinaryGUID=False");
        }

        public string DataSource { get; }

        /// <summary>Opens an existing database file; a missing file or one that is no database raises SqlCeException.</summary>
        public void Open()
        {
            if (!File.Exists(DataSource))
                throw new SqlCeException("The database file cannot be found. Check the path to the database. [ Data Source = " + DataSource + " ]");
            SqlCeDialect.Register();
            try
            {
                Inner.Open();
                using (var cmd = new SqliteCommand("PRAGMA foreign_keys = ON; SELECT count(*) FROM sqlite_master", Inner))
                    cmd.ExecuteScalar();
            }
            catch (SqliteException ex)
            {
                Inner.Close();
                throw new SqlCeException("The database file is not a valid database. [ Data Source = " + DataSource + " ] " + ex.Message);
            }
        }

        public void Close() { Inner.Close(); }

        public void Dispose() { Inner.Dispose(); }

        /// <summary>The file named by "Data Source", with the backslashes of the callers' paths turned to this system's separator.</summary>
        internal static string FilePath(string connectionString)
        {
            var b = new DbConnectionStringBuilder { ConnectionString = connectionString };
            var path = Convert.ToString(b["Data Source"]);
            return Path.DirectorySeparatorChar == '\\' ? path : path.Replace('\\', Path.DirectorySeparatorChar);
        }
    }
}
