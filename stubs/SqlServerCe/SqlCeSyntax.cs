// Part of the stand-in for System.Data.SqlServerCe: reads SQL Server Compact connection strings (file path with
// backslashes, Password and other keywords SQLite does not need) and turns SQL CE syntax that SQLite lacks into SQLite's.
using System;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    internal static class SqlCeSyntax
    {
        // The file named by "Data Source" (also "DataSource"); every other keyword (Password, Persist Security Info,
        // Max Database Size, Mode ...) is accepted and not needed.
        internal static string DataSourceOf(string connectionString)
        {
            if (string.IsNullOrEmpty(connectionString)) return "";
            foreach (string part in connectionString.Split(';'))
            {
                int eq = part.IndexOf('=');
                if (eq < 0) continue;
                string key = part.Substring(0, eq).Trim().Replace(" ", "");
                if (key.Equals("DataSource", StringComparison.OrdinalIgnoreCase))
                    return part.Substring(eq + 1).Trim().Trim('"', '\'');
            }
            return "";
        }

        // A Windows path of the code (backslashes, |DataDirectory|, any letter case) as a path of this machine.
        internal static string MapPath(string source)
        {
            if (string.IsNullOrWhiteSpace(source)) return "";
            string path = source;
            if (path.StartsWith("|DataDirectory|", StringComparison.OrdinalIgnoreCase))
            {
                string dir = AppDomain.CurrentDomain.GetData("DataDirectory") as string;
                if (string.IsNullOrEmpty(dir)) dir = AppDomain.CurrentDomain.BaseDirectory;
                path = dir.TrimEnd('/', '\\') + "/" + path.Substring("|DataDirectory|".Length).TrimStart('/', '\\');
            }
            if (Path.DirectorySeparatorChar == '/') path = path.Replace('\\', '/');
            while (path.Contains("//")) path = path.Replace("//", "/");
            if (File.Exists(path) || Path.DirectorySeparatorChar != '/') return path;
            return MatchCase(path);
        }

        // Finds each part of the path in its folder regardless of letter case, as the Windows file system does.
        private static string MatchCase(string path)
        {
            string[] parts = path.Split('/');
            string current = path.StartsWith("/") ? "/" : Directory.GetCurrentDirectory();
            for (int i = 0; i < parts.Length; i++)
            {
                string part = parts[i];
                if (part.Length == 0) continue;
                string next = Path.Combine(current, part);
                if (!File.Exists(next) && !Directory.Exists(next) && Directory.Exists(current))
                {
                    string found = Directory.EnumerateFileSystemEntries(current)
                        .FirstOrDefault(e => string.Equals(Path.GetFileName(e), part, StringComparison.OrdinalIgnoreCase));
                    if (found != null) next = found;
                }
                current = next;
            }
            return current;
        }

        internal static string SqliteConnectionString(string path) =>
            "Data Source=" + path + ";Version=3;FailIfMissing=True;Default Timeout=10";

        private static readonly Regex WriteTarget = new Regex(@"^\s*(?:INSERT\s+INTO|UPDATE)\s+(?:\[([^\]]+)\]|(\w+))", RegexOptions.IgnoreCase);

        // SQL Server Compact stores the text 'True'/'False' written into a bit column as the bit 1/0; SQLite keeps the
        // text. After such a write, the bit columns of the table written get the bits.
        internal static void StoreBooleanText(SqliteConnection connection, string sql)
        {
            Match m = WriteTarget.Match(sql);
            if (!m.Success) return;
            string table = (m.Groups[1].Success ? m.Groups[1].Value : m.Groups[2].Value).Replace("]", "]]");
            var bits = new System.Collections.Generic.List<string>();
            using (var info = new SqliteCommand("PRAGMA table_info([" + table + "])", connection))
            using (var r = info.ExecuteReader())
                while (r.Read())
                {
                    string type = Convert.ToString(r["type"]).ToLowerInvariant();
                    if (type == "bit" || type == "bool" || type == "boolean") bits.Add(Convert.ToString(r["name"]));
                }
            foreach (string c in bits)
            {
                string col = "[" + c.Replace("]", "]]") + "]";
                using (var fix = new SqliteCommand("UPDATE [" + table + "] SET " + col + " = CASE lower(" + col + ") WHEN 'true' THEN 1 WHEN 'false' THEN 0 ELSE " + col + " END WHERE typeof(" + col + ") = 'text'", connection))
                    fix.ExecuteNonQuery();
            }
        }

        private static readonly Regex Top = new Regex(@"^(\s*SELECT\s+(?:DISTINCT\s+)?)TOP\s*\(?\s*(\d+)\s*\)?\s*", RegexOptions.IgnoreCase);
        private static readonly Regex GetDate = new Regex(@"\bGETDATE\s*\(\s*\)", RegexOptions.IgnoreCase);
        private static readonly Regex IdentityKey = new Regex(
            @"\[?\bINT(?:EGER)?\b\]?\s+IDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\)\s*(?:NOT\s+NULL\s+)?PRIMARY\s+KEY",
            RegexOptions.IgnoreCase);
        private static readonly Regex Identity = new Regex(@"\bIDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\)", RegexOptions.IgnoreCase);
        private static readonly Regex BracketType = new Regex(
            @"(\]\s+)\[(int|integer|bigint|smallint|tinyint|bit|float|real|numeric|decimal|money|nvarchar|nchar|ntext|varchar|char|text|datetime|image|varbinary|binary|uniqueidentifier|rowversion)\]",
            RegexOptions.IgnoreCase);
        private static readonly Regex TableDdl = new Regex(@"^\s*(CREATE|ALTER)\s+TABLE\b", RegexOptions.IgnoreCase);

        // SQL Server Compact reads a number run straight into a keyword ("100WHERE") as two tokens; SQLite needs the space.
        private static string SeparateNumbers(string sql)
        {
            var sb = new System.Text.StringBuilder(sql.Length + 8);
            char quote = '\0';
            int i = 0;
            while (i < sql.Length)
            {
                char ch = sql[i];
                if (quote != '\0')
                {
                    sb.Append(ch);
                    if (ch == quote) quote = '\0';
                    i++;
                    continue;
                }
                if (ch == '\'' || ch == '"') { quote = ch; sb.Append(ch); i++; continue; }
                if (ch == '[') { quote = ']'; sb.Append(ch); i++; continue; }
                bool startsNumber = char.IsDigit(ch) && (i == 0 || !(char.IsLetterOrDigit(sql[i - 1]) || sql[i - 1] == '_' || sql[i - 1] == '@' ||
                                                                       sql[i - 1] == '$' || sql[i - 1] == ':' || sql[i - 1] == '.'));
                if (!startsNumber) { sb.Append(ch); i++; continue; }
                int j = i;
                while (j < sql.Length && char.IsDigit(sql[j])) j++;
                if (j < sql.Length && sql[j] == '.') { j++; while (j < sql.Length && char.IsDigit(sql[j])) j++; }
                if (j < sql.Length && (sql[j] == 'e' || sql[j] == 'E'))
                {
                    int k = j + 1;
                    if (k < sql.Length && (sql[k] == '+' || sql[k] == '-')) k++;
                    if (k < sql.Length && char.IsDigit(sql[k])) { j = k; while (j < sql.Length && char.IsDigit(sql[j])) j++; }
                }
                sb.Append(sql, i, j - i);
                if (j < sql.Length && (char.IsLetter(sql[j]) || sql[j] == '_')) sb.Append(' ');
                i = j;
            }
            return sb.ToString();
        }

        // SQL Server Compact syntax that SQLite lacks, in SQLite's words; everything else passes as written.
        internal static string Translate(string sql)
        {
            if (string.IsNullOrEmpty(sql)) return sql;
            string s = SeparateNumbers(sql);
            Match top = Top.Match(s);
            if (top.Success)
            {
                string rest = s.Substring(top.Length).TrimEnd();
                bool semi = rest.EndsWith(";");
                if (semi) rest = rest.Substring(0, rest.Length - 1);
                s = top.Groups[1].Value + rest + " LIMIT " + top.Groups[2].Value + (semi ? ";" : "");
            }
            s = GetDate.Replace(s, "datetime('now','localtime')");
            if (TableDdl.IsMatch(s))
            {
                s = IdentityKey.Replace(s, "INTEGER PRIMARY KEY AUTOINCREMENT");
                s = Identity.Replace(s, "");
                s = BracketType.Replace(s, "$1$2");
            }
            return s;
        }
    }
}
