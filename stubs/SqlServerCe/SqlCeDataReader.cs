// Stand-in for System.Data.SqlServerCe.SqlCeDataReader: the rows of a SQLite reader.
using System;
using System.Collections;
using System.Data;
using System.Data.Common;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    /// <summary>
    /// Hands each call to the SQLite reader, so field types, type names and the schema table are
    /// SQLite's, and SQLite errors come out as SqlCeException. The real reader's Seek and GetSql
    /// getters are absent.
    /// </summary>
    public sealed class SqlCeDataReader : DbDataReader
    {
        private readonly SqliteDataReader _inner;
        private readonly SqliteCommand _command;

        internal SqlCeDataReader(SqliteDataReader inner, SqliteCommand command)
        {
            _inner = inner;
            _command = command;
        }

        private T Run<T>(Func<T> f)
        {
            try { return f(); }
            catch (SqliteException ex) { throw new SqlCeException(ex); }
        }

        public override bool Read() => Run(() => _inner.Read());
        public override bool NextResult() => Run(() => _inner.NextResult());
        public override void Close() { _inner.Close(); _command.Dispose(); }
        public override DataTable GetSchemaTable() => Run(() => _inner.GetSchemaTable());

        public override int Depth => _inner.Depth;
        public override int FieldCount => _inner.FieldCount;
        public override bool HasRows => _inner.HasRows;
        public override bool IsClosed => _inner.IsClosed;
        public override int RecordsAffected => _inner.RecordsAffected;
        public override object this[int ordinal] => GetValue(ordinal);
        public override object this[string name] => GetValue(GetOrdinal(name));

        public override bool GetBoolean(int ordinal) => Run(() => _inner.GetBoolean(ordinal));
        public override byte GetByte(int ordinal) => Run(() => _inner.GetByte(ordinal));
        public override long GetBytes(int ordinal, long dataOffset, byte[] buffer, int bufferOffset, int length) =>
            Run(() => _inner.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length));
        public override char GetChar(int ordinal) => Run(() => _inner.GetChar(ordinal));
        public override long GetChars(int ordinal, long dataOffset, char[] buffer, int bufferOffset, int length) =>
            Run(() => _inner.GetChars(ordinal, dataOffset, buffer, bufferOffset, length));
        public override string GetDataTypeName(int ordinal) => _inner.GetDataTypeName(ordinal);
        public override DateTime GetDateTime(int ordinal) => Run(() => _inner.GetDateTime(ordinal));
        public override decimal GetDecimal(int ordinal) => Run(() => _inner.GetDecimal(ordinal));
        public override double GetDouble(int ordinal) => Run(() => _inner.GetDouble(ordinal));
        public override Type GetFieldType(int ordinal) => _inner.GetFieldType(ordinal);
        public override float GetFloat(int ordinal) => Run(() => _inner.GetFloat(ordinal));
        public override Guid GetGuid(int ordinal) => Run(() => _inner.GetGuid(ordinal));
        public override short GetInt16(int ordinal) => Run(() => _inner.GetInt16(ordinal));
        public override int GetInt32(int ordinal) => Run(() => _inner.GetInt32(ordinal));
        public override long GetInt64(int ordinal) => Run(() => _inner.GetInt64(ordinal));
        public override string GetName(int ordinal) => _inner.GetName(ordinal);
        public override int GetOrdinal(string name) => _inner.GetOrdinal(name);
        public override string GetString(int ordinal) => Run(() => _inner.GetString(ordinal));
        public override object GetValue(int ordinal) => Run(() => _inner.GetValue(ordinal));
        public override int GetValues(object[] values) => Run(() => _inner.GetValues(values));
        public override bool IsDBNull(int ordinal) => Run(() => _inner.IsDBNull(ordinal));
        public override IEnumerator GetEnumerator() => new DbEnumerator(this, false);

        protected override void Dispose(bool disposing)
        {
            if (disposing) Close();
            base.Dispose(disposing);
        }
    }
}
