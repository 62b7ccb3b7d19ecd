// Stand-in for System.Data.SqlServerCe.SqlCeDataAdapter and SqlCeCommandBuilder: Fill and Update of DataTables and
// DataSets over SqlCeCommand; the command builder makes the INSERT/UPDATE/DELETE of a one-table SELECT with a key.
using System;
using System.Data;
using System.Data.Common;

namespace System.Data.SqlServerCe
{
    /// <summary>
    /// Fill and Update are DbDataAdapter's own and run over the SqlCeCommands held here. Only
    /// RowUpdating is raised as an event, because the real adapter's RowUpdated event is absent.
    /// </summary>
    public sealed class SqlCeDataAdapter : DbDataAdapter, IDbDataAdapter
    {
        private SqlCeCommand _select, _insert, _update, _delete;

        public SqlCeDataAdapter(SqlCeCommand selectCommand) { _select = selectCommand; }
        public SqlCeDataAdapter(string selectCommandText, SqlCeConnection selectConnection)
        {
            _select = new SqlCeCommand(selectCommandText, selectConnection);
        }
        public SqlCeDataAdapter(string selectCommandText, string selectConnectionString)
        {
            _select = new SqlCeCommand(selectCommandText, new SqlCeConnection(selectConnectionString));
        }

        public new SqlCeCommand SelectCommand { get => _select; set => _select = value; }
        public new SqlCeCommand InsertCommand { get => _insert; set => _insert = value; }
        public new SqlCeCommand UpdateCommand { get => _update; set => _update = value; }
        public new SqlCeCommand DeleteCommand { get => _delete; set => _delete = value; }

        IDbCommand IDbDataAdapter.SelectCommand { get => _select; set => _select = (SqlCeCommand)value; }
        IDbCommand IDbDataAdapter.InsertCommand { get => _insert; set => _insert = (SqlCeCommand)value; }
        IDbCommand IDbDataAdapter.UpdateCommand { get => _update; set => _update = (SqlCeCommand)value; }
        IDbCommand IDbDataAdapter.DeleteCommand { get => _delete; set => _delete = (SqlCeCommand)value; }

        public event EventHandler<RowUpdatingEventArgs> RowUpdating;

        protected override void OnRowUpdating(RowUpdatingEventArgs value) => RowUpdating?.Invoke(this, value);
    }

    public sealed class SqlCeCommandBuilder : DbCommandBuilder
    {
        public SqlCeCommandBuilder(SqlCeDataAdapter adapter)
        {
            QuotePrefix = "[";
            QuoteSuffix = "]";
            DataAdapter = adapter;
        }

        protected override void ApplyParameterInfo(DbParameter parameter, DataRow row, StatementType statementType, bool whereClause)
        {
            // SQLite binds each value by its own type, so nothing from the schema row is needed.
        }

        protected override string GetParameterName(int parameterOrdinal) => "@p" + parameterOrdinal;
        protected override string GetParameterName(string parameterName) => "@" + parameterName;
        protected override string GetParameterPlaceholder(int parameterOrdinal) => "@p" + parameterOrdinal;

        protected override void SetRowUpdatingHandler(DbDataAdapter adapter)
        {
            var ce = (SqlCeDataAdapter)adapter;
            if (adapter == base.DataAdapter) ce.RowUpdating -= Handler;
            else ce.RowUpdating += Handler;
        }

        private void Handler(object sender, RowUpdatingEventArgs e) => RowUpdatingHandler(e);
    }
}
