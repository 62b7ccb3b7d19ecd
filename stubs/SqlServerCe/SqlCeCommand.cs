// Stand-in for System.Data.SqlServerCe.SqlCeCommand: runs its SQL (SQL CE syntax turned into SQLite's) with its
// parameters on the SQLite connection; a failing statement raises SqlCeException.
using System;
using System.Data;
using System.Data.Common;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    /// <summary>
    /// Runs its SQL on SQLite, not on a SQL Server Compact engine: the text first passes through
    /// SqlCeSyntax.Translate, and any SQL CE syntax that it does not cover goes to SQLite
    /// unchanged.
    /// </summary>
    public sealed class SqlCeCommand : DbCommand
    {
        private string _commandText = "";
        private SqlCeConnection _connection;
        private SqlCeTransaction _transaction;
        private readonly SqlCeParameterCollection _parameters = new SqlCeParameterCollection();

        public SqlCeCommand() { }
        public SqlCeCommand(string commandText, SqlCeConnection connection) { _commandText = commandText ?? ""; _connection = connection; }

        public override string CommandText { get => _commandText; set => _commandText = value ?? ""; }
        public override int CommandTimeout { get; set; }
        public override CommandType CommandType { get; set; } = CommandType.Text;
        public override bool DesignTimeVisible { get; set; }
        public override UpdateRowSource UpdatedRowSource { get; set; } = UpdateRowSource.Both;

        public new SqlCeConnection Connection { get => _connection; set => _connection = value; }
        protected override DbConnection DbConnection { get => _connection; set => _connection = (SqlCeConnection)value; }

        public new SqlCeParameterCollection Parameters => _parameters;
        protected override DbParameterCollection DbParameterCollection => _parameters;

        public new SqlCeTransaction Transaction { get => _transaction; set => _transaction = value; }
        protected override DbTransaction DbTransaction { get => _transaction; set => _transaction = (SqlCeTransaction)value; }

        public new SqlCeParameter CreateParameter() => new SqlCeParameter();
        protected override DbParameter CreateDbParameter() => CreateParameter();

        public override void Cancel() { }
        public override void Prepare() { }

        // The SQLite command that does the work, with the SQL translated and the parameters bound.
        private SqliteCommand Build()
        {
            if (_connection == null)
                throw new InvalidOperationException("ExecuteReader: Connection property has not been initialized.");
            if (_connection.State != ConnectionState.Open)
                throw new InvalidOperationException("ExecuteReader requires an open and available Connection. The connection's current state is Closed.");
            // The real SqlCeCommand can open a table by name with TableDirect, but here it throws.
            if (CommandType == CommandType.TableDirect)
                throw new NotSupportedException("TableDirect commands are not supported.");
            var inner = new SqliteCommand(SqlCeSyntax.Translate(_commandText), _connection.Inner);
            if (_transaction != null) inner.Transaction = _transaction.Inner;
            foreach (SqlCeParameter p in _parameters)
            {
                string name = p.ParameterName ?? "";
                if (name.Length > 0 && name[0] != '@' && name[0] != ':' && name[0] != '$') name = "@" + name;
                var sp = new SqliteParameter(name, SqlCeParameter.Bindable(p.Value));
                if (p.DbTypeSet) sp.DbType = p.DbType;
                inner.Parameters.Add(sp);
            }
            return inner;
        }

        public override int ExecuteNonQuery()
        {
            using (var inner = Build())
            {
                try
                {
                    int n = inner.ExecuteNonQuery();
                    // SQL Server Compact converts 'True' or 'False' as it writes them. Here the
                    // conversion runs afterwards, on every text value in the bit columns of the
                    // table written, not only on the rows just written.
                    if (WritesBooleanText()) SqlCeSyntax.StoreBooleanText(_connection.Inner, _commandText);
                    return n;
                }
                catch (SqliteException ex) { throw new SqlCeException(ex); }
            }
        }

        // Whether the statement may have put the text 'True' or 'False' into a column (SQL CE turns it into a bit).
        private bool WritesBooleanText()
        {
            if (_commandText.IndexOf("'true'", StringComparison.OrdinalIgnoreCase) >= 0 ||
                _commandText.IndexOf("'false'", StringComparison.OrdinalIgnoreCase) >= 0) return true;
            foreach (SqlCeParameter p in _parameters)
                if (p.Value is string v && (v.Equals("True", StringComparison.OrdinalIgnoreCase) || v.Equals("False", StringComparison.OrdinalIgnoreCase)))
                    return true;
            return false;
        }

        public override object ExecuteScalar()
        {
            using (var inner = Build())
            {
                try { return inner.ExecuteScalar(); }
                catch (SqliteException ex) { throw new SqlCeException(ex); }
            }
        }

        public new SqlCeDataReader ExecuteReader() => ExecuteReader(CommandBehavior.Default);

        public new SqlCeDataReader ExecuteReader(CommandBehavior behavior)
        {
            var inner = Build();
            try { return new SqlCeDataReader(inner.ExecuteReader(behavior), inner); }
            catch (SqliteException ex) { inner.Dispose(); throw new SqlCeException(ex); }
        }

        protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior) => ExecuteReader(behavior);
    }
}
