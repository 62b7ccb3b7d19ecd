// Stand-in for System.Data.SqlServerCe.SqlCeEngine: checks and compacts the SQLite file behind a SQL Server Compact
// connection string. A SQLite file has no older format to upgrade and no password to change.
using System;

namespace System.Data.SqlServerCe
{
    public sealed class SqlCeEngine
    {
        public SqlCeEngine(string connectionString) { LocalConnectionString = connectionString; }

        public string LocalConnectionString { get; set; }

        // Opens the file to see that it is a database of the current format; there is nothing older to convert.
        public void Upgrade(string destConnectionString) => Run("PRAGMA schema_version");

        // Compaction rewrites the file without its free pages (VACUUM) in place.
        public void Compact(string connectionString) => Run("VACUUM");

        private void Run(string sql)
        {
            using (var cn = new SqlCeConnection(LocalConnectionString))
            {
                cn.Open();
                using (var cmd = new SqlCeCommand(sql, cn)) cmd.ExecuteNonQuery();
            }
        }
    }
}
