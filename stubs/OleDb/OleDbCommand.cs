// Stand-in for the OLE DB provider's command, data adapter and transaction (System.Data.OleDb),
// which Mono does not implement. Compiled into ZenvaVex.Database off Windows only; the SQL runs
// on the stand-in connection's SQLite copy of the CSV folder (see OleDbConnection.cs).
using Mono.Data.Sqlite;

namespace System.Data.OleDb
{
    /// <summary>
    /// Unlike System.Data.OleDb.OleDbCommand, this stub is not IDisposable and has no Dispose, so
    /// it cannot be used in a using statement.
    /// </summary>
    internal class OleDbCommand
    {
        public OleDbCommand(string commandText, OleDbConnection connection)
        {
            CommandText = commandText;
            Connection = connection;
        }

        public string CommandText { get; set; }
        public OleDbConnection Connection { get; private set; }
        public OleDbTransaction Transaction { get; set; }

        public int ExecuteNonQuery()
        {
            using (SqliteCommand command = ToSqlite())
            {
                int count = command.ExecuteNonQuery();
                if (Transaction == null) Connection.WriteChanges();
                return count;
            }
        }

        internal SqliteCommand ToSqlite()
        {
            if (Connection.Sqlite == null)
                throw new InvalidOperationException("The connection is not open.");
            if (Connection.PendingTransaction != Transaction)
                throw new InvalidOperationException("The command's Transaction must be the pending local transaction of its connection.");
            return new SqliteCommand(CommandText, Connection.Sqlite,
                Transaction == null ? null : Transaction.Sqlite);
        }
    }

    internal class OleDbDataAdapter
    {
        readonly OleDbCommand selectCommand;

        public OleDbDataAdapter(OleDbCommand selectCommand)
        {
            this.selectCommand = selectCommand;
        }

        public int Fill(DataSet dataSet)
        {
            using (SqliteCommand command = selectCommand.ToSqlite())
            using (var adapter = new SqliteDataAdapter(command))
                return adapter.Fill(dataSet);
        }
    }

    internal class OleDbTransaction
    {
        readonly OleDbConnection connection;
        internal readonly SqliteTransaction Sqlite;

        internal OleDbTransaction(OleDbConnection connection, SqliteTransaction transaction)
        {
            this.connection = connection;
            Sqlite = transaction;
        }

        public void Commit()
        {
            Sqlite.Commit();
            connection.PendingTransaction = null;
            connection.WriteChanges();
        }

        public void Rollback()
        {
            Sqlite.Rollback();
            connection.PendingTransaction = null;
            connection.DiscardChanges();
        }
    }
}
