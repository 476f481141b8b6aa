// Stand-in for SQL Server Compact's SqlCeEngine and RepairOption (System.Data.SqlServerCe): creates, verifies
// and repairs a database file, which here is a SQLite file (through Mono.Data.Sqlite).
using System.IO;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    public enum RepairOption
    {
        DeleteCorruptedRows,
        RecoverCorruptedRows
    }

    public sealed class SqlCeEngine : IDisposable
    {
        private readonly string connectionString_;

        public SqlCeEngine(string connectionString) { connectionString_ = connectionString; }

        /// <summary>Creates an empty database file; one that exists already raises SqlCeException.</summary>
        public void CreateDatabase()
        {
            var path = SqlCeConnection.FilePath(connectionString_);
            if (File.Exists(path))
                throw new SqlCeException("The database file already exists. [ Data Source = " + path + " ]");
            try { SqliteConnection.CreateFile(path); }
            catch (Exception ex) { throw new SqlCeException(ex.Message + " [ Data Source = " + path + " ]", ex); }
        }

        /// <summary>True when the file opens as a database and SQLite's integrity check finds no fault.</summary>
        public bool Verify()
        {
            try
            {
                using (var cn = new SqlCeConnection(connectionString_))
                {
                    cn.Open();
                    using (var cmd = new SqliteCommand("PRAGMA integrity_check", cn.Inner))
                        return Convert.ToString(cmd.ExecuteScalar()) == "ok";
                }
            }
            catch (SqlCeException) { return false; }
            catch (SqliteException) { return false; }
        }

        /// <summary>Rebuilds the indexes and the file (REINDEX, VACUUM). Rows whose pages SQLite cannot read are
        /// lost either way; the option is accepted.</summary>
        public void Repair(string connectionString, RepairOption options)
        {
            using (var cn = new SqlCeConnection(connectionString ?? connectionString_))
            {
                cn.Open();
                using (var cmd = new SqlCeCommand("REINDEX; VACUUM", cn))
                    cmd.ExecuteNonQuery();
            }
        }

        public void Dispose() { }
    }
}
