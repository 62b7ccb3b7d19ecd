// Stand-in for System.Data.SqlServerCe.SqlCeEngine: creates, checks and compacts the SQLite file behind a
// SQL Server Compact connection string. A SQLite file has no older format to upgrade and no password to change.
using System;
using System.IO;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    public sealed class SqlCeEngine : IDisposable
    {
        public SqlCeEngine() { }
        public SqlCeEngine(string connectionString) { LocalConnectionString = connectionString; }

        public string LocalConnectionString { get; set; }

        private string FilePath() => SqlCeSyntax.MapPath(SqlCeSyntax.DataSourceOf(LocalConnectionString));

        public void CreateDatabase()
        {
            string path = FilePath();
            if (string.IsNullOrEmpty(path)) throw new SqlCeException("The path is not valid. Check the directory for the database.", 25009);
            if (File.Exists(path)) throw new SqlCeException("The database file already exists. [ File name = " + path + " ]", 25114);
            SqliteConnection.CreateFile(path);
        }

        // Opens the file to see that it is a database of the current format; there is nothing older to convert.
        public void Upgrade() => Run("PRAGMA schema_version");
        public void Upgrade(string destConnectionString) => Upgrade();

        // Compaction rewrites the file without its free pages (VACUUM) in place.
        public void Compact(string connectionString) => Run("VACUUM");
        public void Shrink() => Run("VACUUM");

        private void Run(string sql)
        {
            using (var cn = new SqlCeConnection(LocalConnectionString))
            {
                cn.Open();
                using (var cmd = new SqlCeCommand(sql, cn)) cmd.ExecuteNonQuery();
            }
        }

        public void Dispose() { }
    }
}
