// Stand-in for SQL Server Compact's SqlCeDataAdapter and SqlCeCommandBuilder (System.Data.SqlServerCe): fill
// and save a DataSet through Mono.Data.Sqlite's adapter and command builder; SQLite errors come out as
// SqlCeException, a row that the saved state no longer matches as DBConcurrencyException. A computed column
// (a sum, arithmetic) keeps its fraction whatever its first row holds.
using System.Linq;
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
                KeepFractions(dataSet, srcTable);
                return Inner.Fill(dataSet, srcTable);
            }
            catch (SqliteException ex) { throw SqlCeException.From(ex, connection_, Inner.SelectCommand); }
        }

        /// <summary>SQLite types a computed column by its first row's value, so a whole first sum makes the
        /// column Int64 and would cut the fractions of the rows after it (SQL Server Compact gives such a column as
        /// numeric): a column that holds a fraction in any row is made Double before the fill.</summary>
        private void KeepFractions(DataSet dataSet, string srcTable)
        {
            string[] names = null;
            Type[] types = null;
            bool cut = false;
            using (var r = Inner.SelectCommand.ExecuteReader())
                while (r.Read())
                {
                    if (types == null)
                    {
                        names = Enumerable.Range(0, r.FieldCount).Select(r.GetName).ToArray();
                        types = Enumerable.Range(0, r.FieldCount).Select(r.GetFieldType).ToArray();
                    }
                    for (int i = 0; i < types.Length; i++)
                        if (types[i] == typeof(long) && r.GetValue(i) is double) { types[i] = typeof(double); cut = true; }
                }
            if (!cut) return;
            var table = dataSet.Tables[srcTable] ?? dataSet.Tables.Add(srcTable);
            for (int i = 0; i < types.Length; i++)
                if (!table.Columns.Contains(names[i])) table.Columns.Add(names[i], types[i]);
                else if (types[i] == typeof(double) && table.Columns[names[i]].DataType == typeof(long) && table.Rows.Count == 0) table.Columns[names[i]].DataType = types[i];
        }

        public int Update(DataSet dataSet, string srcTable)
        {
            SqliteCommand command = null;
            Inner.RowUpdating += (s, e) => command = (SqliteCommand)e.Command;
            try { return Inner.Update(dataSet, srcTable); }
            catch (SqliteException ex) { throw SqlCeException.From(ex, connection_, command); }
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
