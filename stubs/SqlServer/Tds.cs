// Stand-in for the SQL Server host: the TDS 7.4 side of one client connection (pre-login without encryption, login, SQL batches, RPC, transactions, attention).
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace SqlServerStandIn
{
    sealed class TdsConnection
    {
        static int lastSpid = 50;
        static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };   // SQL_Latin1_General_CP1_CI_AS
        readonly TcpClient client; readonly NetworkStream net;
        readonly int spid = Interlocked.Increment(ref lastSpid);
        int packetSize = 4096; byte packetId; long transactionId;
        Session session;

        sealed class Message { public byte Type, Status; public byte[] Data; }

        public TdsConnection(TcpClient c) { client = c; net = c.GetStream(); }

        // One thread reads, so that an attention (cancel) reaches a running statement; the other answers in order.
        public void Run()
        {
            var inbox = new BlockingCollection<Message>();
            var reader = new Thread(() =>
            {
                try { Message m; while ((m = Read()) != null) { if (m.Type == 6) session?.Cancel(); inbox.Add(m); } }
                catch (Exception) { }
                session?.Cancel();                                              // a client gone stops its statement too
                inbox.CompleteAdding();
            }) { IsBackground = true };
            reader.Start();
            try
            {
                foreach (var m in inbox.GetConsumingEnumerable())
                    if (!Handle(m)) break;
            }
            catch (IOException) { }
            catch (Exception e) { Console.Error.WriteLine("connection " + spid + ": " + e); }
            finally { session?.Dispose(); client.Close(); }
        }

        Message Read()
        {
            var data = new MemoryStream(); var head = new byte[8]; Message m = null;
            while (true)
            {
                if (!Fill(head)) return null;
                int len = (head[2] << 8) | head[3];
                var body = new byte[len - 8];
                if (!Fill(body)) return null;
                if (m == null) m = new Message { Type = head[0], Status = head[1] };
                data.Write(body, 0, body.Length);
                if ((head[1] & 1) != 0) break;
            }
            m.Data = data.ToArray();
            return m;
        }

        bool Fill(byte[] b)
        {
            for (int o = 0; o < b.Length;) { int n = net.Read(b, o, b.Length - o); if (n <= 0) return false; o += n; }
            return true;
        }

        void Send(byte[] payload)
        {
            int max = packetSize - 8, o = 0;
            do
            {
                int n = Math.Min(max, payload.Length - o);
                var p = new byte[n + 8];
                p[0] = 4; p[1] = (byte)(o + n >= payload.Length ? 1 : 0);
                p[2] = (byte)((n + 8) >> 8); p[3] = (byte)(n + 8); p[4] = (byte)(spid >> 8); p[5] = (byte)spid; p[6] = ++packetId;
                Buffer.BlockCopy(payload, o, p, 8, n);
                net.Write(p, 0, p.Length); o += n;
            } while (o < payload.Length);
        }

        bool Handle(Message m)
        {
            var w = new TokenWriter();
            switch (m.Type)
            {
                case 0x12: PreLogin(w); break;
                case 0x10: if (!Login(m.Data, w)) { Send(w.ToArray()); return false; } break;
                case 0x01:
                    {
                        Reset(m);
                        int skip = BitConverter.ToInt32(m.Data, 0);
                        Render(w, session.Execute(Encoding.Unicode.GetString(m.Data, skip, m.Data.Length - skip), null), false);
                        break;
                    }
                case 0x03: Reset(m); Rpc(m.Data, w); break;
                case 0x0E: Reset(m); TransactionManager(m.Data, w); break;
                case 0x06: w.Done(0xFD, 0x20, 0, 0); break;                     // attention acknowledged
                default: throw new IOException("unexpected TDS packet type " + m.Type);
            }
            Send(w.ToArray());
            return true;
        }

        // RESETCONNECTION (0x08) of a pooled connection; RESETCONNECTIONSKIPTRAN (0x10) keeps its transaction.
        void Reset(Message m) { if ((m.Status & 0x18) != 0) session.Reset((m.Status & 0x10) != 0); }

        void PreLogin(TokenWriter w)
        {
            // VERSION, ENCRYPTION (not supported), INSTOPT, THREADID, MARS (off)
            var opts = new List<(byte, byte[])> { (0, new byte[] { 11, 0, 0x08, 0x34, 0, 0 }), (1, new byte[] { 2 }), (2, new byte[] { 0 }), (3, new byte[0]), (4, new byte[] { 0 }) };
            int off = opts.Count * 5 + 1;
            foreach (var (token, data) in opts) { w.B(token); w.UShortBE(off); w.UShortBE(data.Length); off += data.Length; }
            w.B(0xFF);
            foreach (var (_, data) in opts) w.Bytes(data);
        }

        bool Login(byte[] d, TokenWriter w)
        {
            int requested = BitConverter.ToInt32(d, 8);
            packetSize = requested >= 512 && requested <= 32767 ? requested : 4096;
            string Field(int at) => Encoding.Unicode.GetString(d, BitConverter.ToUInt16(d, at), BitConverter.ToUInt16(d, at + 2) * 2);
            string user = Field(40), database = Field(68);
            try { session = new Session(database); }
            catch (SqlError e)
            {
                w.Error(e.Number, e.Class, e.Message);
                w.Error(18456, 14, "Login failed for user '" + user + "'.");
                w.Done(0xFD, 0x02, 0, 0);
                return false;
            }
            w.EnvChange(1, session.Database, "master");
            w.EnvChangeBytes(7, Collation, new byte[0]);
            w.EnvChange(2, "us_english", "");
            var ack = new TokenWriter();
            ack.B(1); ack.Bytes(new byte[] { 0x74, 0x00, 0x00, 0x04 }); ack.BVarChar("Microsoft SQL Server"); ack.Bytes(new byte[] { 11, 0, 0x08, 0x34 });
            w.B(0xAD); w.UShort(ack.Length); w.Bytes(ack.ToArray());
            w.EnvChange(4, packetSize.ToString(), "4096");
            w.Done(0xFD, 0, 0, 0);
            return true;
        }

        void TransactionManager(byte[] d, TokenWriter w)
        {
            int o = BitConverter.ToInt32(d, 0); int request = BitConverter.ToUInt16(d, o);
            try
            {
                // Only begin, commit and rollback are served here; any other transaction-manager
                // request ends in an error. This includes savepoints and distributed-transaction
                // requests, which SQL Server itself handles.
                var what = request == 5 ? "begin" : request == 7 ? "commit" : request == 8 ? "rollback" : throw new SqlError(8509, "Transaction request " + request + " is not supported here.");
                Render(w, new List<Result> { session.Transaction(what) }, false);
            }
            catch (SqlError e) { Render(w, new List<Result> { new Result { Error = e } }, false); }
        }

        void Rpc(byte[] d, TokenWriter w)
        {
            var r = new BinaryReader(new MemoryStream(d)); r.ReadBytes(r.ReadInt32() - 4);
            int nameLen = r.ReadUInt16(); string proc;
            // A procedure sent by number is known here only as sp_executesql. Every other number
            // becomes a name no procedure has, so the call fails, whereas SQL Server runs its
            // other numbered system procedures.
            if (nameLen == 0xFFFF) proc = r.ReadUInt16() == 10 ? "sp_executesql" : "#proc";
            else proc = Encoding.Unicode.GetString(r.ReadBytes(nameLen * 2));
            r.ReadUInt16();
            var values = new List<KeyValuePair<string, object>>();
            while (r.BaseStream.Position < d.Length)
            {
                // The status byte of each parameter is skipped, so output parameters are never
                // sent back. SQL Server returns their values after the call.
                var name = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2)); r.ReadByte();
                values.Add(new KeyValuePair<string, object>(name, Params.Read(r)));
            }
            // Only sp_executesql runs in this stub. Any other procedure, including system
            // procedures SQL Server provides such as sp_prepexec, gets the "could not find stored
            // procedure" error.
            if (!proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) && !proc.Equals("dbo.sp_executesql", StringComparison.OrdinalIgnoreCase))
            {
                Render(w, new List<Result> { new Result { Error = new SqlError(2812, "Could not find stored procedure '" + proc + "'.") } }, true);
                return;
            }
            var named = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
            foreach (var kv in values.Skip(2)) named[kv.Key] = kv.Value;
            Render(w, session.Execute(values[0].Value as string ?? "", named), true);
        }

        // DONE per statement (DONEINPROC inside sp_executesql, closed by RETURNSTATUS and DONEPROC); the first error ends the answer.
        void Render(TokenWriter w, List<Result> results, bool rpc)
        {
            byte done = rpc ? (byte)0xFF : (byte)0xFD;
            for (int i = 0; i < results.Count; i++)
            {
                var r = results[i]; bool last = i == results.Count - 1 && !rpc;
                ushort tran = (ushort)(session.InTransaction ? 0x04 : 0);
                if (r.NewDatabase != null) w.EnvChange(1, r.NewDatabase, r.OldDatabase);
                if (r.Transaction == "begin") w.EnvChangeBytes(8, BitConverter.GetBytes(++transactionId), new byte[0]);
                else if (r.Transaction != null) w.EnvChangeBytes(r.Transaction == "commit" ? (byte)9 : (byte)10, new byte[0], BitConverter.GetBytes(transactionId));
                if (r.Error != null)
                {
                    w.Error(r.Error.Number, r.Error.Class, r.Error.Message);
                    w.Done(rpc ? (byte)0xFE : (byte)0xFD, (ushort)(0x02 | tran), r.CurCmd, 0);
                    return;
                }
                if (r.Columns != null) { w.ColMetadata(r.Columns, Collation); foreach (var row in r.Rows) w.Row(r.Columns, row); }
                bool count = r.Count >= 0 && !session.NoCount;
                w.Done(done, (ushort)((last ? 0 : 0x01) | (count ? 0x10 : 0) | tran), r.CurCmd, count ? r.Count : 0);
            }
            // The return status sent here is always 0, where SQL Server sends the value the
            // procedure actually returned.
            if (rpc) { w.B(0x79); w.Int(0); w.Done(0xFE, 0, 0, 0); }
            else if (results.Count == 0) w.Done(0xFD, 0, 0, 0);
        }
    }

    // The typed values of RPC parameters (TYPE_INFO then the value), as SqlClient sends them.
    static class Params
    {
        static readonly DateTime Day0 = new DateTime(1900, 1, 1);
        static readonly Encoding Ansi = Encoding.GetEncoding(1252);             // the code page of the collation sent at login

        public static object Read(BinaryReader r)
        {
            byte type = r.ReadByte();
            switch (type)
            {
                case 0x30: return (long)r.ReadByte();
                case 0x32: return r.ReadByte() != 0;
                case 0x34: return (long)r.ReadInt16();
                case 0x38: return (long)r.ReadInt32();
                case 0x7F: return r.ReadInt64();
                case 0x3E: return r.ReadDouble();
                case 0x3D: return DateTime8(r);
                case 0x26: case 0x68: case 0x6D: case 0x6E: case 0x6F: case 0x24:
                    {
                        r.ReadByte(); int len = r.ReadByte(); if (len == 0) return DBNull.Value;
                        switch (type)
                        {
                            case 0x26: return len == 1 ? r.ReadByte() : len == 2 ? r.ReadInt16() : len == 4 ? r.ReadInt32() : r.ReadInt64();
                            case 0x68: return r.ReadByte() != 0;
                            case 0x6D: return len == 4 ? r.ReadSingle() : r.ReadDouble();
                            case 0x6E: return len == 4 ? r.ReadInt32() / 10000m : (((long)r.ReadInt32() << 32) | r.ReadUInt32()) / 10000m;
                            case 0x6F: if (len == 4) { int days = r.ReadUInt16(); return Day0.AddDays(days).AddMinutes(r.ReadUInt16()); } return DateTime8(r);
                            default: return new Guid(r.ReadBytes(16));
                        }
                    }
                case 0x6A: case 0x6C:
                    {
                        r.ReadByte(); r.ReadByte(); byte scale = r.ReadByte(); int len = r.ReadByte(); if (len == 0) return DBNull.Value;
                        bool positive = r.ReadByte() == 1; var mag = r.ReadBytes(len - 1);
                        var big = new System.Numerics.BigInteger(mag.Concat(new byte[] { 0 }).ToArray());
                        var v = (decimal)big / (decimal)System.Numerics.BigInteger.Pow(10, scale);
                        return positive ? v : -v;
                    }
                case 0x28: { int len = r.ReadByte(); if (len == 0) return DBNull.Value; return Date3(r); }
                case 0x29: case 0x2A: case 0x2B:
                    {
                        byte scale = r.ReadByte(); int len = r.ReadByte(); if (len == 0) return DBNull.Value;
                        int tlen = scale <= 2 ? 3 : scale <= 4 ? 4 : 5;
                        var tb = r.ReadBytes(tlen).Concat(new byte[8 - tlen]).ToArray();
                        long ticks = BitConverter.ToInt64(tb, 0) * (long)Math.Pow(10, 7 - scale);
                        if (type == 0x29) return new TimeSpan(ticks);
                        var d = Date3(r).AddTicks(ticks);
                        if (type == 0x2B) d = d.AddMinutes(r.ReadInt16());
                        return d;
                    }
                case 0xA5: case 0xAD: case 0xA7: case 0xAF: case 0xE7: case 0xEF:
                    {
                        // The five collation bytes of a character parameter are skipped. As a
                        // result, char, varchar and text values are always decoded as code page
                        // 1252, whereas SQL Server decodes them by the collation the client sent.
                        int max = r.ReadUInt16(); bool chars = type != 0xA5 && type != 0xAD; if (chars) r.ReadBytes(5);
                        byte[] data;
                        if (max == 0xFFFF) data = Plp(r);
                        else { int len = r.ReadUInt16(); data = len == 0xFFFF ? null : r.ReadBytes(len); }
                        if (data == null) return DBNull.Value;
                        return !chars ? (object)data : type == 0xE7 || type == 0xEF ? Encoding.Unicode.GetString(data) : Ansi.GetString(data);
                    }
                case 0x22: case 0x23: case 0x63:
                    {
                        r.ReadInt32(); if (type != 0x22) r.ReadBytes(5);
                        uint len = r.ReadUInt32(); if (len == 0xFFFFFFFF) return DBNull.Value;
                        var data = r.ReadBytes((int)len);
                        return type == 0x22 ? (object)data : type == 0x63 ? Encoding.Unicode.GetString(data) : Ansi.GetString(data);
                    }
            }
            // Parameter types not listed above, such as xml or table-valued parameters, fail with
            // this error here, while SQL Server accepts them.
            throw new SqlError(8016, "The parameter type 0x" + type.ToString("X2") + " is not supported by the SQL Server stand-in.");
        }

        static DateTime DateTime8(BinaryReader r) { int days = r.ReadInt32(); uint t = r.ReadUInt32(); return Day0.AddDays(days).AddTicks((long)Math.Round(t * 10000000.0 / 300)); }

        static DateTime Date3(BinaryReader r) { var b = r.ReadBytes(3); return new DateTime(1, 1, 1).AddDays(b[0] | (b[1] << 8) | (b[2] << 16)); }

        static byte[] Plp(BinaryReader r)
        {
            ulong total = r.ReadUInt64(); if (total == ulong.MaxValue) return null;
            var ms = new MemoryStream(); int chunk;
            while ((chunk = r.ReadInt32()) != 0) ms.Write(r.ReadBytes(chunk), 0, chunk);
            return ms.ToArray();
        }
    }

    sealed class TokenWriter
    {
        readonly MemoryStream s = new MemoryStream();
        static readonly DateTime Day0 = new DateTime(1900, 1, 1);
        public int Length => (int)s.Length;
        public byte[] ToArray() => s.ToArray();
        public void B(byte b) => s.WriteByte(b);
        public void Bytes(byte[] b) => s.Write(b, 0, b.Length);
        public void UShort(int v) { B((byte)v); B((byte)(v >> 8)); }
        public void UShortBE(int v) { B((byte)(v >> 8)); B((byte)v); }
        public void Int(int v) => Bytes(BitConverter.GetBytes(v));
        public void Long(long v) => Bytes(BitConverter.GetBytes(v));
        public void BVarChar(string v) { B((byte)v.Length); Bytes(Encoding.Unicode.GetBytes(v)); }
        public void UsVarChar(string v) { UShort(v.Length); Bytes(Encoding.Unicode.GetBytes(v)); }

        public void EnvChange(byte type, string now, string before)
        {
            var t = new TokenWriter(); t.B(type); t.BVarChar(now); t.BVarChar(before);
            B(0xE3); UShort(t.Length); Bytes(t.ToArray());
        }

        public void EnvChangeBytes(byte type, byte[] now, byte[] before)
        {
            var t = new TokenWriter(); t.B(type); t.B((byte)now.Length); t.Bytes(now); t.B((byte)before.Length); t.Bytes(before);
            B(0xE3); UShort(t.Length); Bytes(t.ToArray());
        }

        public void Done(byte token, ushort status, ushort curCmd, long count) { B(token); UShort(status); UShort(curCmd); Long(count); }

        public void Error(int number, byte cls, string message)
        {
            // The error state and line number are always 1 and the procedure name is empty. SQL
            // Server sends the actual state, procedure and line of the error.
            var t = new TokenWriter(); t.Int(number); t.B(1); t.B(cls); t.UsVarChar(message); t.BVarChar("SQLSERVER"); t.BVarChar(""); t.Int(1);
            B(0xAA); UShort(t.Length); Bytes(t.ToArray());
        }

        public void ColMetadata(Column[] cols, byte[] collation)
        {
            B(0x81); UShort(cols.Length);
            foreach (var c in cols)
            {
                // Every column is announced as nullable and updatable with user type 0, whatever
                // it holds, while SQL Server sends each column's real flags.
                Int(0); UShort(0x0009);                                        // nullable, updatable
                switch (c.Type)
                {
                    case ColType.Int: B(0x26); B(c.Size); break;
                    case ColType.Bit: B(0x68); B(1); break;
                    case ColType.Float: B(0x6D); B(8); break;
                    // Decimals are always declared with precision 38, and strings and binaries
                    // below always as max types. SQL Server instead reports each column's declared
                    // precision and length.
                    case ColType.Decimal: B(0x6A); B(17); B(38); B(c.Scale); break;
                    case ColType.DateTime: B(0x6F); B(8); break;
                    case ColType.NVarChar: B(0xE7); UShort(0xFFFF); Bytes(collation); break;
                    case ColType.VarBinary: B(0xA5); UShort(0xFFFF); break;
                }
                BVarChar(c.Name);
            }
        }

        public void Row(Column[] cols, object[] row)
        {
            B(0xD1);
            for (int i = 0; i < cols.Length; i++)
            {
                var c = cols[i]; var v = row[i];
                if (v == null)
                {
                    if (c.Type == ColType.NVarChar || c.Type == ColType.VarBinary) Long(-1); else B(0);
                    continue;
                }
                switch (c.Type)
                {
                    case ColType.Int:
                        B(c.Size); long l = (long)v;
                        if (c.Size == 1) B((byte)l); else if (c.Size == 2) UShort((int)l); else if (c.Size == 4) Int((int)l); else Long(l);
                        break;
                    case ColType.Bit: B(1); B((bool)v ? (byte)1 : (byte)0); break;
                    case ColType.Float: B(8); Bytes(BitConverter.GetBytes((double)v)); break;
                    case ColType.Decimal:
                        {
                            var m = (decimal)v; var scaled = new System.Numerics.BigInteger(decimal.Truncate(Math.Abs(m) * Pow10(c.Scale)));
                            var mag = scaled.ToByteArray(); var b16 = new byte[16]; Array.Copy(mag, b16, Math.Min(16, mag.Length));
                            B(17); B(m >= 0 ? (byte)1 : (byte)0); Bytes(b16);
                            break;
                        }
                    case ColType.DateTime:
                        {
                            var d = (DateTime)v; int days = (int)(d.Date - Day0).TotalDays;
                            long t = (long)Math.Round(d.TimeOfDay.Ticks * 300.0 / TimeSpan.TicksPerSecond);
                            if (t >= 25920000) { days++; t = 0; }
                            B(8); Int(days); Int((int)t);
                            break;
                        }
                    case ColType.NVarChar: Plp(Encoding.Unicode.GetBytes((string)v)); break;
                    case ColType.VarBinary: Plp((byte[])v); break;
                }
            }
        }

        static decimal Pow10(int n) { decimal p = 1; for (int i = 0; i < n; i++) p *= 10; return p; }

        void Plp(byte[] data)
        {
            Long(data.Length);
            if (data.Length > 0) { Int(data.Length); Bytes(data); }
            Int(0);
        }
    }
}
