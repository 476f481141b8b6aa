// Stand-in for SQL Server Compact's SqlCeDataAdapter and SqlCeCommandBuilder (System.Data.SqlServerCe): fill
// and save a DataSet through Mono.Data.Sqlite's adapter and command builder; SQLite errors come out as
// SqlCeException, a row that the saved state no longer matches as DBConcurrencyException.
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    public sealed class SqlCeDataAdapter : IDisposable
    {
        internal readonly SqliteDataAdapter Inner;
        private readonly SqlCeConnection connection_;

        public SqlCeDataAdapter(string selectCommandText, SqlCeConnection connection)
        {
            connection_ = connection;
            Inner = new SqliteDataAdapter(new SqliteCommand(SqlCeDialect.ToSqlite(selectCommandText, connection.Inner), connection.Inner));
        }

        public MissingSchemaAction MissingSchemaAction
        {
            get { return Inner.MissingSchemaAction; }
            set { Inner.MissingSchemaAction = value; }
        }

        public int Fill(DataSet dataSet, string srcTable)
        {
            try
            {
                SqlCeDialect.InformationSchema(connection_.Inner, Inner.SelectCommand.CommandText);
                return Inner.Fill(dataSet, srcTable);
            }
            catch (SqliteException ex) { throw SqlCeException.From(ex, connection_, Inner.SelectCommand.CommandText); }
        }

        public int Update(DataSet dataSet, string srcTable)
        {
            string sql = null;
            Inner.RowUpdating += (s, e) => sql = e.Command?.CommandText;
            try { return Inner.Update(dataSet, srcTable); }
            catch (SqliteException ex) { throw SqlCeException.From(ex, connection_, sql); }
        }

        public void Dispose() { Inner.Dispose(); }
    }

    public sealed class SqlCeCommandBuilder : IDisposable
    {
        private readonly SqliteCommandBuilder inner_;

        public SqlCeCommandBuilder(SqlCeDataAdapter adapter)
        {
            inner_ = new SqliteCommandBuilder(adapter.Inner);
        }

        public void Dispose() { inner_.Dispose(); }
    }
}
