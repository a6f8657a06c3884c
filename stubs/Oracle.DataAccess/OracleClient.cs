// Stand-in for Oracle's ODP.NET provider (Oracle.DataAccess.Client): the connection, command, parameter and reader members that Galnelia.DBA's clsORACLE calls, handed on to one SQLite file per Data Source.
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Data.SQLite;
using System.Globalization;
using System.IO;
using System.Text.RegularExpressions;

namespace Oracle.DataAccess.Client
{
    public enum OracleDbType { Blob = 102, Byte = 103, Clob = 105, Date = 106, Double = 108, LongRaw = 110, Int32 = 112 }

    public sealed class OracleConnection : IDisposable
    {
        internal SQLiteConnection Inner;
        readonly string _file;

        static OracleConnection()
        {
            SQLiteFunction.RegisterFunction(typeof(ToDate));
            SQLiteFunction.RegisterFunction(typeof(ToChar));
        }

        // The server named by Data Source is kept as <name>.db in $ORACLE_DATA_DIR (default: the program's folder).
        public OracleConnection(string connectionString)
        {
            var b = new DbConnectionStringBuilder { ConnectionString = connectionString };
            string ds = b.TryGetValue("Data Source", out object v) ? v.ToString() : "";
            string dir = Environment.GetEnvironmentVariable("ORACLE_DATA_DIR") ?? AppDomain.CurrentDomain.BaseDirectory;
            _file = Path.Combine(dir, Regex.Replace(ds, @"[^\w.-]", "_") + ".db");
        }

        public ConnectionState State => Inner?.State ?? ConnectionState.Closed;

        public void Open()
        {
            if (Inner == null) Inner = new SQLiteConnection(new SQLiteConnectionStringBuilder { DataSource = _file }.ConnectionString);
            Inner.Open();
        }

        public void Close() => Inner?.Close();
        public void Dispose() { Inner?.Dispose(); Inner = null; }
        public OracleCommand CreateCommand() => new OracleCommand { Connection = this };
        public static void ClearAllPools() => SQLiteConnection.ClearAllPools();
    }

    public sealed class OracleCommand : IDisposable
    {
        SQLiteCommand _run;

        public OracleCommand() { }
        public OracleCommand(string commandText, OracleConnection connection) { CommandText = commandText; Connection = connection; }

        public OracleConnection Connection { get; set; }
        public string CommandText { get; set; }
        public CommandType CommandType { get; set; } = CommandType.Text;
        public int CommandTimeout { get; set; } = 30;
        public int InitialLONGFetchSize { get; set; } // SQLite hands long and LOB columns back whole
        public OracleParameterCollection Parameters { get; } = new OracleParameterCollection();

        public OracleDataReader ExecuteReader() => new OracleDataReader(Prepare().ExecuteReader());
        public int ExecuteNonQuery() => Prepare().ExecuteNonQuery();
        public void Dispose() { _run?.Dispose(); _run = null; }

        SQLiteCommand Prepare()
        {
            if (CommandType == CommandType.StoredProcedure) throw new NotSupportedException("The Oracle stand-in keeps no stored procedures: " + CommandText);
            _run?.Dispose();
            // The ROWNUM wrapper that clsORACLE puts round a select becomes SQLite's LIMIT; TO_DATE and TO_CHAR are functions below.
            string sql = Regex.Replace(CommandText, @"\s+WHERE\s+ROWNUM\s*<=\s*(\d+)\s*$", " LIMIT $1", RegexOptions.IgnoreCase);
            _run = new SQLiteCommand(sql, Connection.Inner) { CommandTimeout = CommandTimeout };
            foreach (var p in Parameters)
                _run.Parameters.AddWithValue(p.ParameterName.StartsWith(":") ? p.ParameterName : ":" + p.ParameterName, p.Value ?? DBNull.Value);
            return _run;
        }
    }

    public sealed class OracleParameter
    {
        public string ParameterName { get; set; }
        public object Value { get; set; }
        public OracleDbType OracleDbType { get; set; }
        public ParameterDirection Direction { get; set; } = ParameterDirection.Input;
        public int Size { get; set; }
    }

    public sealed class OracleParameterCollection : List<OracleParameter>
    {
        public OracleParameter Add(string name, OracleDbType type)
        {
            var p = new OracleParameter { ParameterName = name, OracleDbType = type };
            Add(p);
            return p;
        }
    }

    public sealed class OracleDataReader : DbDataReader
    {
        readonly SQLiteDataReader r;
        internal OracleDataReader(SQLiteDataReader reader) { r = reader; }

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

    // TO_DATE('3-15-2024 10:5:3', 'MM-DD-YYYY HH24:MI:SS') as clsORACLE.DataSQL writes it, kept as SQLite's date text.
    [SQLiteFunction(Name = "TO_DATE", Arguments = 2, FuncType = FunctionType.Scalar)]
    sealed class ToDate : SQLiteFunction
    {
        public override object Invoke(object[] a)
        {
            if (a[0] is DBNull) return DBNull.Value;
            string f = ((string)a[1]).Replace("HH24", "H").Replace("MI", "m").Replace("SS", "s").Replace("MM", "M").Replace("DD", "d").Replace("YYYY", "yyyy");
            // Oracle's TO_DATE gives a DATE value, but this returns text in the form yyyy-MM-dd
            // HH:mm:ss. For 'MM-DD-YYYY HH24:MI:SS' the translated pattern is 'M-d-yyyy H:m:s',
            // which also parses one-digit parts such as 10:5:3.
            return DateTime.ParseExact((string)a[0], f, CultureInfo.InvariantCulture).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture);
        }
    }

    // to_char(date, 'YYYY' | 'MM' | 'DD'), as clsORACLE writes year(), month() and day().
    [SQLiteFunction(Name = "TO_CHAR", Arguments = 2, FuncType = FunctionType.Scalar)]
    sealed class ToChar : SQLiteFunction
    {
        public override object Invoke(object[] a)
        {
            if (a[0] is DBNull) return DBNull.Value;
            return Convert.ToDateTime(a[0], CultureInfo.InvariantCulture).ToString(((string)a[1]).Replace("YYYY", "yyyy").Replace("DD", "dd"), CultureInfo.InvariantCulture);
        }
    }
}
