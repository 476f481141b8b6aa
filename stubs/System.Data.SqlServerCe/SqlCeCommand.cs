// Stand-in for SQL Server Compact's SqlCeCommand (System.Data.SqlServerCe): runs the text, rewritten by
// SqlCeDialect, on SQLite through Mono.Data.Sqlite; SQLite errors come out as SqlCeException.
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    public sealed class SqlCeCommand : IDisposable
    {
        private readonly SqliteCommand inner_;
        private readonly SqlCeConnection connection_;

        public SqlCeCommand(string commandText, SqlCeConnection connection)
        {
            connection_ = connection;
            inner_ = new SqliteCommand(SqlCeDialect.ToSqlite(commandText, connection.Inner), connection.Inner);
        }

        public int ExecuteNonQuery()
        {
            try { return SqlCeDialect.AlterTable(connection_.Inner, inner_.CommandText) ? 0 : inner_.ExecuteNonQuery(); }
            catch (SqliteException ex) { throw SqlCeException.From(ex, connection_, inner_); }
        }

        public void Dispose() { inner_.Dispose(); }
    }
}
