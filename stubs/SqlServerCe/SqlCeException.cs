// Stand-in for System.Data.SqlServerCe.SqlCeException: the error of a failing statement or open, as the callers
// catch it (the SQLite error is its InnerException).
using System;
using System.Data.Common;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    [Serializable]
    public sealed class SqlCeException : DbException
    {
        internal SqlCeException(string message, int nativeError) : base(message)
        {
            NativeError = nativeError;
        }

        internal SqlCeException(SqliteException inner) : base(inner.Message, inner)
        {
            NativeError = (int)inner.ErrorCode;
        }

        public int NativeError { get; }
    }
}
