// Stand-in for System.Data.SqlServerCe.SqlCeConnection (SQL Server Compact): the .sdf file named by the
// connection string is a SQLite database, opened through Mono.Data.Sqlite.
using System;
using System.Data;
using System.Data.Common;
using System.IO;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    /// <summary>
    /// Opens the file named by Data Source as a SQLite database. The Password and other keywords
    /// are not read, so no password is checked, unlike the real class.
    /// </summary>
    public sealed class SqlCeConnection : DbConnection
    {
        private string _connectionString = "";
        internal SqliteConnection Inner;

        public SqlCeConnection(string connectionString) { _connectionString = connectionString ?? ""; }

        public override string ConnectionString
        {
            get => _connectionString;
            set
            {
                if (State != ConnectionState.Closed)
                    throw new InvalidOperationException("The ConnectionString property cannot be set while the connection is open.");
                _connectionString = value ?? "";
            }
        }

        public override string Database => DataSource;
        public override string DataSource => SqlCeSyntax.DataSourceOf(_connectionString);
        public override string ServerVersion => "4.0.8876.1";
        public override ConnectionState State => Inner == null ? ConnectionState.Closed : Inner.State;

        public override void Open()
        {
            if (State == ConnectionState.Open)
                throw new InvalidOperationException("The connection is already Open (state=Open).");
            string source = DataSource;
            string path = SqlCeSyntax.MapPath(source);
            if (string.IsNullOrEmpty(path) || !File.Exists(path))
                throw new SqlCeException("The database file cannot be found. Check the path to the database. [ Data Source = " + source + " ]", 25046);
            Inner = new SqliteConnection(SqlCeSyntax.SqliteConnectionString(path));
            try
            {
                Inner.Open();
            }
            catch (SqliteException ex)
            {
                Inner.Dispose();
                Inner = null;
                throw new SqlCeException(ex);
            }
        }

        public override void Close()
        {
            if (Inner == null) return;
            Inner.Close();
            Inner.Dispose();
            Inner = null;
        }

        public override void ChangeDatabase(string databaseName) =>
            throw new NotSupportedException("SQL Server Compact has one database per file.");

        protected override DbTransaction BeginDbTransaction(IsolationLevel isolationLevel)
        {
            if (State != ConnectionState.Open) throw new InvalidOperationException("BeginTransaction requires an open connection.");
            try { return new SqlCeTransaction(this, Inner.BeginTransaction()); }
            catch (SqliteException ex) { throw new SqlCeException(ex); }
        }

        public new SqlCeCommand CreateCommand() => new SqlCeCommand { Connection = this };
        protected override DbCommand CreateDbCommand() => CreateCommand();

        protected override void Dispose(bool disposing)
        {
            if (disposing) Close();
            base.Dispose(disposing);
        }
    }

    public sealed class SqlCeTransaction : DbTransaction
    {
        private readonly SqlCeConnection _connection;
        internal SqliteTransaction Inner;

        internal SqlCeTransaction(SqlCeConnection connection, SqliteTransaction inner)
        {
            _connection = connection;
            Inner = inner;
        }

        public new SqlCeConnection Connection => _connection;
        protected override DbConnection DbConnection => _connection;
        /// <summary>
        /// The level asked of BeginTransaction is ignored and ReadCommitted is always reported,
        /// whereas the real SqlCeTransaction keeps the level requested.
        /// </summary>
        public override IsolationLevel IsolationLevel => IsolationLevel.ReadCommitted;

        public override void Commit()
        {
            try { Inner.Commit(); }
            catch (SqliteException ex) { throw new SqlCeException(ex); }
        }

        public override void Rollback()
        {
            try { Inner.Rollback(); }
            catch (SqliteException ex) { throw new SqlCeException(ex); }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing) Inner.Dispose();
            base.Dispose(disposing);
        }
    }
}
