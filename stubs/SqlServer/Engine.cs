// Stand-in for the SQL Server host: its databases (one SQLite file each in the data folder) and the running of T-SQL batches on them.
using System;
using System.Collections.Generic;
using System.Data.SQLite;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;

namespace SqlServerStandIn
{
    sealed class SqlError : Exception
    {
        public readonly int Number; public readonly byte Class;
        public SqlError(int number, string message, byte cls = 16) : base(message) { Number = number; Class = cls; }
    }

    static class Catalog
    {
        public static string Folder;
        static readonly object gate = new object();

        static void Check(string name)
        {
            // Only word characters and hyphens pass here. A name that SQL Server takes in
            // brackets, such as one with a space, is refused with error 102.
            if (string.IsNullOrEmpty(name) || !Regex.IsMatch(name, @"^[\w\-]+$")) throw new SqlError(102, "Incorrect syntax near '" + name + "'.");
        }

        /// <summary>
        /// master comes first, then the data folder's databases sorted by name. tempdb, model and
        /// msdb, which SQL Server always has, are not listed.
        /// </summary>
        public static IEnumerable<string> Names() =>
            new[] { "master" }.Concat(Directory.GetFiles(Folder, "*.db").Select(Path.GetFileNameWithoutExtension)
                .Where(n => !n.Equals("master", StringComparison.OrdinalIgnoreCase)).OrderBy(n => n, StringComparer.OrdinalIgnoreCase));

        // SQL Server matches database names without regard to case; the file keeps the name it was created with.
        public static string Find(string name) => Names().FirstOrDefault(n => n.Equals(name, StringComparison.OrdinalIgnoreCase));

        public static string PathOf(string name) => Path.Combine(Folder, name + ".db");

        public static void Create(string name)
        {
            Check(name);
            lock (gate)
            {
                if (Find(name) != null) throw new SqlError(1801, "Database '" + name + "' already exists. Choose a different database name.");
                SQLiteConnection.CreateFile(PathOf(name));
            }
        }

        public static void Drop(string name)
        {
            var found = Find(name);
            if (found == null || found == "master") throw new SqlError(3701, "Cannot drop the database '" + name + "', because it does not exist or you do not have permission.");
            // Connections still using the database are not checked, though SQL Server refuses such
            // a drop with error 3702. The SQLite file and its -wal and -shm files are simply
            // deleted.
            foreach (var suffix in new[] { "", "-wal", "-shm" }) File.Delete(PathOf(found) + suffix);
        }
    }

    enum ColType { Int, Bit, Float, Decimal, DateTime, NVarChar, VarBinary }

    sealed class Column
    {
        public string Name; public ColType Type; public byte Size; public byte Scale;
    }

    sealed class Result
    {
        public Column[] Columns; public List<object[]> Rows;
        public long Count = -1; public ushort CurCmd;
        public SqlError Error; public string NewDatabase, OldDatabase; public string Transaction;
    }

    sealed class Session : IDisposable
    {
        public string Database, LoginDatabase;
        public bool NoCount, InTransaction;
        SQLiteConnection conn;
        HashSet<string> textColumns, otherColumns;

        public Session(string database)
        {
            var found = Catalog.Find(string.IsNullOrEmpty(database) ? "master" : database);
            if (found == null) throw new SqlError(4060, "Cannot open database \"" + database + "\" requested by the login. The login failed.", 11);
            Open(found); LoginDatabase = found;
        }

        void Open(string name)
        {
            conn?.Dispose();
            conn = new SQLiteConnection("Data Source=" + Catalog.PathOf(name) + ";Pooling=False;Journal Mode=WAL;Synchronous=Normal;Default Timeout=30;BusyTimeout=30000");
            conn.Open();
            conn.Flags |= SQLiteConnectionFlags.NoVerifyTypeAffinity;
            Database = name; textColumns = null; InTransaction = false;
        }

        public void Cancel() { try { conn?.Cancel(); } catch (Exception) { } }

        // The connection-reset flag of a pooled connection: back to the login's database, no open transaction.
        public void Reset(bool keepTransaction)
        {
            if (InTransaction && !keepTransaction) { Run("ROLLBACK"); InTransaction = false; }
            if (Database != LoginDatabase && !InTransaction) Open(LoginDatabase);
            NoCount = false;
        }

        public void Dispose() { conn?.Dispose(); conn = null; }

        void Run(string sql) { using (var c = conn.CreateCommand()) { c.CommandText = sql; c.ExecuteNonQuery(); } }

        public Result Transaction(string what)
        {
            // A BEGIN inside an open transaction starts nothing, and a single COMMIT or ROLLBACK
            // ends it. SQL Server instead counts nesting in @@TRANCOUNT and needs one COMMIT per
            // BEGIN.
            if (what == "begin") { if (!InTransaction) Run("BEGIN"); InTransaction = true; }
            else
            {
                if (!InTransaction) throw new SqlError(3902, "The " + what.ToUpperInvariant() + " TRANSACTION request has no corresponding BEGIN TRANSACTION.");
                Run(what == "commit" ? "COMMIT" : "ROLLBACK"); InTransaction = false;
            }
            return new Result { Transaction = what };
        }

        // Runs a batch statement by statement; the first error ends the batch, as a compile or statement error does in SQL Server.
        public List<Result> Execute(string batch, IDictionary<string, object> parameters)
        {
            var results = new List<Result>();
            try
            {
                // Any error, even a constraint violation such as 2627, stops the rest of the
                // batch. SQL Server by default goes on with the next statement after such a
                // runtime error.
                foreach (var st in TSql.Split(TSql.Tokenize(batch))) results.Add(Statement(st, parameters));
            }
            catch (SqlError e) { results.Add(new Result { Error = e }); }
            catch (SQLiteException e) { results.Add(new Result { Error = Translate(e) }); }
            return results;
        }

        Result Statement(List<Tok> t, IDictionary<string, object> parameters)
        {
            string w0 = t[0].Upper, w1 = t.Count > 1 ? t[1].Upper : "";
            if (w0 == "USE")
            {
                var found = Catalog.Find(t[1].Text) ?? throw new SqlError(911, "Database '" + t[1].Text + "' does not exist. Make sure that the name is entered correctly.");
                if (InTransaction) throw new SqlError(226, "USE statement not allowed within multi-statement transaction.");
                var old = Database; Open(found);
                return new Result { NewDatabase = found, OldDatabase = old };
            }
            if (w0 == "CREATE" && w1 == "DATABASE") { Catalog.Create(t[2].Text); return new Result(); }
            if (w0 == "DROP" && w1 == "DATABASE") { Catalog.Drop(t[2].Text); return new Result(); }
            if (w0 == "SET")
            {
                if (t[1].Kind == K.Var) throw new SqlError(137, "Must declare the scalar variable \"" + t[1].Text + "\".");
                if (w1 == "NOCOUNT") NoCount = t.Count > 2 && t[2].Is("ON");
                return new Result();                                            // session options (DATEFORMAT, ANSI_*, IDENTITY_INSERT...) change nothing here
            }
            if ((w0 == "BEGIN" && (w1 == "TRAN" || w1 == "TRANSACTION")) || w0 == "COMMIT" || w0 == "ROLLBACK")
                return Transaction(w0 == "BEGIN" ? "begin" : w0.ToLowerInvariant());
            if (w0 == "TRUNCATE") t = new List<Tok> { new Tok(K.Id, "DELETE"), new Tok(K.Id, "FROM") }.Concat(t.Skip(2)).ToList();
            if (w0 == "PRINT") return new Result();
            if (new[] { "DECLARE", "EXEC", "EXECUTE", "IF", "WHILE", "RETURN", "SAVE", "BEGIN" }.Contains(w0))
                throw new SqlError(102, "Incorrect syntax near '" + t[0].Text + "'. (" + w0 + " is not run by the SQL Server stand-in)");

            var rw = new Rewriter(t, IsTextColumn);
            var sql = rw.Rewrite();
            if (rw.UsesSysDatabases) FillSysDatabases();
            var r = new Result();
            using (var cmd = conn.CreateCommand())
            {
                cmd.CommandText = sql;
                foreach (var v in rw.Variables)
                {
                    if (parameters == null || !parameters.TryGetValue(v, out var value)) throw new SqlError(137, "Must declare the scalar variable \"" + v + "\".");
                    cmd.Parameters.AddWithValue(v, ToSqlite(value));
                }
                using (var rd = cmd.ExecuteReader())
                {
                    if (rd.FieldCount > 0) ReadRows(rd, r);
                    switch (t[0].Upper)
                    {
                        case "SELECT": r.CurCmd = 0xC1; r.Count = r.Rows?.Count ?? 0; break;
                        case "INSERT": r.CurCmd = 0xC3; r.Count = rd.RecordsAffected; break;
                        case "DELETE": case "TRUNCATE": r.CurCmd = 0xC4; r.Count = rd.RecordsAffected; break;
                        case "UPDATE": r.CurCmd = 0xC5; r.Count = rd.RecordsAffected; break;
                    }
                }
            }
            if (w0 == "CREATE" || w0 == "ALTER" || w0 == "DROP") textColumns = null;
            return r;
        }

        static object ToSqlite(object v)
        {
            switch (v)
            {
                case DateTime d: return d.ToString(TSql.DateFormat, CultureInfo.InvariantCulture);
                case bool b: return b ? 1L : 0L;
                // A decimal with a fraction is passed as a double, so digits beyond a double's
                // precision are lost, where SQL Server keeps decimals exact. An integral value
                // such as 42m goes as the integer 42.
                case decimal m: return decimal.Truncate(m) == m && Math.Abs(m) < long.MaxValue ? (object)(long)m : (double)m;
                case Guid g: return g.ToString().ToUpperInvariant();
                case TimeSpan ts: return ts.ToString("c", CultureInfo.InvariantCulture);
                default: return v ?? DBNull.Value;
            }
        }

        bool IsTextColumn(string name)
        {
            if (textColumns == null)
            {
                textColumns = new HashSet<string>(StringComparer.OrdinalIgnoreCase); otherColumns = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
                var tables = new List<string>();
                using (var c = conn.CreateCommand()) { c.CommandText = "SELECT name FROM sqlite_master WHERE type IN ('table','view')"; using (var rd = c.ExecuteReader()) while (rd.Read()) tables.Add(rd.GetString(0)); }
                foreach (var tb in tables)
                    using (var c = conn.CreateCommand())
                    {
                        c.CommandText = "PRAGMA table_info(" + TSql.QuoteId(tb) + ")";
                        using (var rd = c.ExecuteReader()) while (rd.Read()) (TSql.IsCharType(rd.GetString(2)) ? textColumns : otherColumns).Add(rd.GetString(1));
                    }
            }
            return textColumns.Contains(name) && !otherColumns.Contains(name);
        }

        // master..sysdatabases, made from the data folder each time a statement names it.
        void FillSysDatabases()
        {
            Run("CREATE TEMP TABLE IF NOT EXISTS sysdatabases (name TEXT COLLATE NOCASE, dbid INTEGER, filename TEXT); DELETE FROM temp.sysdatabases");
            // dbid counts from 1 in Names order, so creating a database can renumber the others.
            // SQL Server keeps fixed ids with its system databases first. filename is the SQLite
            // file path.
            int id = 1;
            foreach (var n in Catalog.Names())
                using (var c = conn.CreateCommand())
                {
                    c.CommandText = "INSERT INTO temp.sysdatabases VALUES (@n, @i, @f)";
                    c.Parameters.AddWithValue("@n", n); c.Parameters.AddWithValue("@i", id++); c.Parameters.AddWithValue("@f", Catalog.PathOf(n));
                    c.ExecuteNonQuery();
                }
        }

        static void ReadRows(SQLiteDataReader rd, Result r)
        {
            int n = rd.FieldCount; var raw = new List<object[]>();
            var decl = Enumerable.Range(0, n).Select(i => rd.GetDataTypeName(i) ?? "").ToArray();
            var names = Enumerable.Range(0, n).Select(i => ColumnName(rd, i)).ToArray();
            while (rd.Read())
            {
                var row = new object[n];
                for (int i = 0; i < n; i++)
                    switch (rd.GetFieldAffinity(i))
                    {
                        case TypeAffinity.Int64: row[i] = rd.GetInt64(i); break;
                        case TypeAffinity.Double: row[i] = rd.GetDouble(i); break;
                        case TypeAffinity.Text: row[i] = rd.GetString(i); break;
                        case TypeAffinity.Blob: row[i] = (byte[])rd.GetValue(i); break;
                        default: row[i] = null; break;
                    }
                raw.Add(row);
            }
            r.Columns = new Column[n];
            for (int i = 0; i < n; i++)
            {
                var col = new Column { Name = names[i] };
                var values = raw.Select(x => x[i]).ToArray();
                // SQLite lets a column hold values of any type. When one value does not fit the
                // declared type, the column's type is inferred from all its values. For example,
                // 300 in a TINYINT column exceeds 255, so the column comes back as a 4-byte int;
                // 'abc' in an INT column makes it NVarChar.
                if (!Declared(decl[i], col) || !Values.ConvertAll(values, col)) { Values.Infer(values, col); Values.ConvertAll(values, col); }
                for (int k = 0; k < raw.Count; k++) raw[k][i] = values[k];
                r.Columns[i] = col;
            }
            r.Rows = raw;
        }

        // SQL Server names an expression column that has no alias with an empty name.
        static string ColumnName(SQLiteDataReader rd, int i)
        {
            var name = rd.GetName(i);
            string origin = null; try { origin = rd.GetOriginalName(i); } catch (Exception) { }
            // An unaliased expression without those characters keeps SQLite's name. SELECT 1 gives
            // a column named 1, where SQL Server gives an empty name.
            return name != origin && name.IndexOfAny("()*+-/' |".ToCharArray()) >= 0 ? "" : name;
        }

        // The column type follows the SQLite declared type, as SQL Server's would follow the table.
        static bool Declared(string decl, Column c)
        {
            var u = decl.ToUpperInvariant();
            if (u == "") return false;
            if (u.Contains("BIGINT")) { c.Type = ColType.Int; c.Size = 8; }
            else if (u.Contains("SMALLINT")) { c.Type = ColType.Int; c.Size = 2; }
            else if (u.Contains("TINYINT")) { c.Type = ColType.Int; c.Size = 1; }
            else if (u.StartsWith("BIT")) c.Type = ColType.Bit;
            else if (u.Contains("INT")) { c.Type = ColType.Int; c.Size = 4; }
            else if (TSql.IsCharType(u) || u.Contains("UNIQUEIDENTIFIER")) c.Type = ColType.NVarChar;
            else if (u.Contains("BINARY") || u.Contains("IMAGE") || u.Contains("BLOB")) c.Type = ColType.VarBinary;
            else if (u.Contains("DATE")) c.Type = ColType.DateTime;
            else if (u.Contains("MONEY")) { c.Type = ColType.Decimal; c.Scale = 4; }
            else if (u.Contains("DECIMAL") || u.Contains("NUMERIC"))
            {
                c.Type = ColType.Decimal; var m = Regex.Match(u, @"\(\s*\d+\s*,\s*(\d+)\s*\)");
                c.Scale = (byte)(m.Success ? Math.Min(38, int.Parse(m.Groups[1].Value)) : 0);
            }
            else if (u.Contains("FLOAT") || u.Contains("REAL") || u.Contains("DOUBLE")) c.Type = ColType.Float;
            else return false;
            return true;
        }

        static SqlError Translate(SQLiteException e)
        {
            var msg = e.Message.Split(new[] { '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries).Last().Trim();
            Match m;
            if ((m = Regex.Match(msg, "^no such table: (.+)$")).Success) return new SqlError(208, "Invalid object name '" + m.Groups[1].Value + "'.");
            if ((m = Regex.Match(msg, "^no such column: (.+)$")).Success) return new SqlError(207, "Invalid column name '" + m.Groups[1].Value + "'.");
            if ((m = Regex.Match(msg, "^table (\\S+) already exists$")).Success) return new SqlError(2714, "There is already an object named '" + m.Groups[1].Value.Trim('"') + "' in the database.");
            // The parenthesised text is SQLite's table.column list, not the duplicate key value
            // that SQL Server shows. The constraint name and object are not given either.
            if ((m = Regex.Match(msg, "^(UNIQUE|PRIMARY KEY) constraint failed: (.+)$")).Success) return new SqlError(2627, "Violation of " + m.Groups[1].Value + " constraint. Cannot insert duplicate key (" + m.Groups[2].Value + ").", 14);
            if ((m = Regex.Match(msg, "^NOT NULL constraint failed: (\\w+)\\.(\\w+)$")).Success) return new SqlError(515, "Cannot insert the value NULL into column '" + m.Groups[2].Value + "', table '" + m.Groups[1].Value + "'; column does not allow nulls.");
            if (msg.Contains("interrupted")) return new SqlError(3617, "Operation cancelled by user.", 11);
            if ((m = Regex.Match(msg, "near \"(.*)\": syntax error")).Success) return new SqlError(102, "Incorrect syntax near '" + m.Groups[1].Value + "'.", 15);
            return new SqlError(50000, msg);
        }
    }

    // Raw SQLite values (long, double, string, byte[], null) turned into the column's .NET value.
    static class Values
    {
        static readonly Regex DateLike = new Regex(@"^\d{4}-\d{2}-\d{2}( \d{2}:\d{2}(:\d{2}(\.\d+)?)?)?$");

        public static void Infer(object[] values, Column c)
        {
            var present = values.Where(v => v != null).ToArray();
            c.Scale = 0;
            if (present.Length > 0 && present.All(v => v is long)) { c.Type = ColType.Int; c.Size = (byte)(present.All(v => (long)v >= int.MinValue && (long)v <= int.MaxValue) ? 4 : 8); }
            else if (present.Length > 0 && present.All(v => v is long || v is double)) c.Type = ColType.Float;
            else if (present.Length > 0 && present.All(v => v is string s && DateLike.IsMatch(s) && TSql.TryParseDate(s, out var d) && d.Year >= 1753)) c.Type = ColType.DateTime;
            else if (present.Length > 0 && present.All(v => v is byte[])) c.Type = ColType.VarBinary;
            else c.Type = ColType.NVarChar;
        }

        public static bool ConvertAll(object[] values, Column c)
        {
            var done = new object[values.Length];
            for (int i = 0; i < values.Length; i++)
            {
                if (values[i] == null) continue;
                if (!TryConvert(values[i], c, out done[i])) return false;
            }
            Array.Copy(done, values, values.Length);
            return true;
        }

        static bool TryConvert(object v, Column c, out object r)
        {
            var inv = CultureInfo.InvariantCulture; r = null;
            switch (c.Type)
            {
                case ColType.Int:
                    long l;
                    if (v is long x) l = x;
                    else if (v is double d && Math.Floor(d) == d && Math.Abs(d) < 9e18) l = (long)d;
                    else if (!(v is string s && long.TryParse(s, NumberStyles.Integer, inv, out l))) return false;
                    long max = c.Size == 1 ? byte.MaxValue : c.Size == 2 ? short.MaxValue : c.Size == 4 ? int.MaxValue : long.MaxValue;
                    long min = c.Size == 1 ? 0 : -max - 1;
                    if (l < min || l > max) return false;
                    r = l; return true;
                case ColType.Bit:
                    if (v is long b) { r = b != 0; return true; }
                    if (v is double bd) { r = bd != 0; return true; }
                    if (v is string bs && bool.TryParse(bs, out var bb)) { r = bb; return true; }
                    return false;
                case ColType.Float:
                    if (v is long fl) { r = (double)fl; return true; }
                    if (v is double fd) { r = fd; return true; }
                    if (v is string fs && double.TryParse(fs, NumberStyles.Float, inv, out var fp)) { r = fp; return true; }
                    return false;
                case ColType.Decimal:
                    decimal m;
                    try
                    {
                        if (v is long ml) m = ml;
                        else if (v is double md) m = (decimal)md;
                        else if (!(v is string ms && decimal.TryParse(ms, NumberStyles.Float, inv, out m))) return false;
                    }
                    catch (OverflowException) { return false; }
                    r = Math.Round(m, c.Scale, MidpointRounding.AwayFromZero); return true;
                case ColType.DateTime:
                    if (v is string ds && TSql.TryParseDate(ds, out var dt) && dt.Year >= 1753) { r = dt; return true; }
                    return false;
                case ColType.NVarChar:
                    r = v is double sd ? sd.ToString("R", inv) : v is byte[] sb ? BitConverter.ToString(sb).Replace("-", "") : Convert.ToString(v, inv);
                    return true;
                case ColType.VarBinary:
                    if (v is byte[] vb) { r = vb; return true; }
                    return false;
            }
            return false;
        }
    }
}
