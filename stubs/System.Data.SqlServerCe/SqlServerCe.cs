// Stand-in for Microsoft SQL Server Compact (System.Data.SqlServerCe): the connection, command, parameter, reader and engine members that Galnelia.DBA's clsSQLCE calls, handed on to SQLite (each .sdf is a SQLite file).
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Data.SQLite;
using System.Globalization;
using System.IO;
using System.Text.RegularExpressions;

namespace System.Data.SqlServerCe
{
    /// <summary>
    /// Unlike SQL Server Compact's SqlCeConnection, which derives from DbConnection, this class
    /// only implements IDisposable, so it cannot be passed where a DbConnection or IDbConnection is
    /// expected.
    /// </summary>
    public sealed class SqlCeConnection : IDisposable
    {
        internal readonly SQLiteConnection Inner;

        static SqlCeConnection() => SQLiteFunction.RegisterFunction(typeof(DatePart));

        // As with SQL CE, the .sdf must exist (SqlCeEngine.CreateDatabase makes it).
        public SqlCeConnection(string connectionString) =>
            Inner = new SQLiteConnection(new SQLiteConnectionStringBuilder { DataSource = FileOf(connectionString), FailIfMissing = true }.ConnectionString);

        internal static string FileOf(string connectionString)
        {
            var b = new DbConnectionStringBuilder { ConnectionString = connectionString };
            string file = b.TryGetValue("Data Source", out object v) ? v.ToString() : "";
            return Path.DirectorySeparatorChar == '/' ? file.Replace('\\', '/') : file;
        }

        public ConnectionState State => Inner.State;
        public void Open() => Inner.Open();
        public void Close() => Inner.Close();
        public void Dispose() => Inner.Dispose();
        public SqlCeCommand CreateCommand() => new SqlCeCommand { Connection = this };
    }

    public sealed class SqlCeCommand : IDisposable
    {
        SQLiteCommand _run;

        public SqlCeCommand() { }
        public SqlCeCommand(string commandText, SqlCeConnection connection) { CommandText = commandText; Connection = connection; }

        public SqlCeConnection Connection { get; set; }
        public string CommandText { get; set; }
        public CommandType CommandType { get; set; } = CommandType.Text;
        public SqlCeParameterCollection Parameters { get; } = new SqlCeParameterCollection();

        public SqlCeDataReader ExecuteReader() => new SqlCeDataReader(Prepare().ExecuteReader());
        public int ExecuteNonQuery() => Prepare().ExecuteNonQuery();
        public void Dispose() { _run?.Dispose(); _run = null; }

        SQLiteCommand Prepare()
        {
            if (CommandType == CommandType.StoredProcedure) throw new NotSupportedException("SQL Server Compact does not support stored procedures: " + CommandText);
            _run?.Dispose();
            // What clsSQLCE and its scripts write: SELECT TOP (n) becomes LIMIT n, CONVERT(DATETIME, 'y-m-d h:m:s', 102) a date text, DATEPART(day, x) the function below.
            string sql = Regex.Replace(CommandText, @"^\s*SELECT\s+TOP\s*\(?\s*(\d+)\s*\)?(.*?);?\s*$", "SELECT$2 LIMIT $1", RegexOptions.IgnoreCase | RegexOptions.Singleline);
            sql = Regex.Replace(sql, @"CONVERT\(\s*DATETIME\s*,\s*'([^']*)'\s*,\s*102\s*\)", m =>
                "'" + DateTime.ParseExact(m.Groups[1].Value, new[] { "yyyy-M-d", "yyyy-M-d H:m:s" }, CultureInfo.InvariantCulture, DateTimeStyles.None).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) + "'", RegexOptions.IgnoreCase);
            // Only day, month and year become the quoted first argument that the DATEPART function
            // below reads. SQL Server Compact's DATEPART also takes other parts such as hour or
            // minute, which here stay unquoted.
            sql = Regex.Replace(sql, @"DATEPART\(\s*(day|month|year)\s*,", "DATEPART('$1',", RegexOptions.IgnoreCase);
            // An IDENTITY column becomes SQLite's INTEGER key, which numbers new rows as SQL CE does.
            sql = Regex.Replace(sql, @"\[?\b(big)?int\]?\s+IDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\)", "INTEGER", RegexOptions.IgnoreCase);
            _run = new SQLiteCommand(sql, Connection.Inner);
            // Each parameter's SqlDbType is not passed on, so SQLite takes the type from the value
            // itself, whereas SQL Server Compact converts the value to the declared type.
            foreach (var p in Parameters)
                _run.Parameters.AddWithValue(p.ParameterName.StartsWith("@") ? p.ParameterName : "@" + p.ParameterName, p.Value ?? DBNull.Value);
            return _run;
        }
    }

    public sealed class SqlCeParameter
    {
        public string ParameterName { get; set; }
        public object Value { get; set; }
        public SqlDbType SqlDbType { get; set; } = SqlDbType.NVarChar;
    }

    public sealed class SqlCeParameterCollection : List<SqlCeParameter>
    {
        public SqlCeParameter Add(string name, SqlDbType type)
        {
            var p = new SqlCeParameter { ParameterName = name, SqlDbType = type };
            Add(p);
            return p;
        }
    }

    public sealed class SqlCeEngine : IDisposable
    {
        public SqlCeEngine() { }
        public SqlCeEngine(string connectionString) { LocalConnectionString = connectionString; }

        public string LocalConnectionString { get; set; }

        public void CreateDatabase()
        {
            string file = SqlCeConnection.FileOf(LocalConnectionString);
            // An existing file gives an IOException here, where SQL Server Compact throws a
            // SqlCeException.
            if (File.Exists(file)) throw new IOException("The database file already exists: " + file);
            SQLiteConnection.CreateFile(file);
        }

        // Without another Data Source the database is compacted in place, else into that new file.
        public void Compact(string destConnectionString)
        {
            string src = SqlCeConnection.FileOf(LocalConnectionString), dst = destConnectionString == null ? "" : SqlCeConnection.FileOf(destConnectionString);
            using (var c = new SqlCeConnection(LocalConnectionString))
            using (var cmd = new SQLiteCommand(dst == "" || dst == src ? "VACUUM" : "VACUUM INTO @dst", c.Inner))
            {
                cmd.Parameters.AddWithValue("@dst", dst);
                c.Open();
                cmd.ExecuteNonQuery();
            }
        }

        public void Dispose() { } // the engine holds nothing open between calls
    }

    public sealed class SqlCeDataReader : DbDataReader
    {
        readonly SQLiteDataReader r;
        internal SqlCeDataReader(SQLiteDataReader reader) { r = reader; }

        public override void Close() => r.Close();
        public override bool HasRows => r.HasRows;
        public override DataTable GetSchemaTable() => r.GetSchemaTable();
        public override bool Read() => r.Read();
        public override bool NextResult() => r.NextResult();
        public override int FieldCount => r.FieldCount;
        public override int Depth => r.Depth;
        public override bool IsClosed => r.IsClosed;
        public override int RecordsAffected => r.RecordsAffected;
        public override object this[int i] => r[i];
        public override object this[string name] => r[name];
        public override string GetName(int i) => r.GetName(i);
        public override int GetOrdinal(string name) => r.GetOrdinal(name);
        public override Type GetFieldType(int i) => r.GetFieldType(i);
        public override string GetDataTypeName(int i) => r.GetDataTypeName(i);
        public override object GetValue(int i) => r.GetValue(i);
        public override int GetValues(object[] values) => r.GetValues(values);
        public override bool IsDBNull(int i) => r.IsDBNull(i);
        public override bool GetBoolean(int i) => r.GetBoolean(i);
        public override byte GetByte(int i) => r.GetByte(i);
        public override long GetBytes(int i, long o, byte[] b, int bo, int n) => r.GetBytes(i, o, b, bo, n);
        public override char GetChar(int i) => r.GetChar(i);
        public override long GetChars(int i, long o, char[] b, int bo, int n) => r.GetChars(i, o, b, bo, n);
        public override DateTime GetDateTime(int i) => r.GetDateTime(i);
        public override decimal GetDecimal(int i) => r.GetDecimal(i);
        public override double GetDouble(int i) => r.GetDouble(i);
        public override float GetFloat(int i) => r.GetFloat(i);
        public override Guid GetGuid(int i) => r.GetGuid(i);
        public override short GetInt16(int i) => r.GetInt16(i);
        public override int GetInt32(int i) => r.GetInt32(i);
        public override long GetInt64(int i) => r.GetInt64(i);
        public override string GetString(int i) => r.GetString(i);
        public override System.Collections.IEnumerator GetEnumerator() => ((System.Collections.IEnumerable)r).GetEnumerator();
    }

    // DATEPART('day' | 'month' | 'year', date), as clsSQLCE writes day(), month() and year().
    [SQLiteFunction(Name = "DATEPART", Arguments = 2, FuncType = FunctionType.Scalar)]
    sealed class DatePart : SQLiteFunction
    {
        public override object Invoke(object[] a)
        {
            if (a[1] is DBNull) return DBNull.Value;
            DateTime d = Convert.ToDateTime(a[1], CultureInfo.InvariantCulture);
            switch (((string)a[0]).ToLowerInvariant())
            {
                case "day": return d.Day;
                case "month": return d.Month;
                default: return d.Year;
            }
        }
    }
}
