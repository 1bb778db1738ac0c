// Stand-in for SQL Server: the TDS 7.4 side (pre-login without encryption, login, SQL batches,
// RPC calls, result sets, errors) as far as System.Data.SqlClient uses it.
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;

namespace SqlServer
{
    /// <summary>One client connection: reads TDS messages and answers them through a Session.</summary>
    public class TdsConnection : IOutput
    {
        const byte SqlBatch = 0x01, Rpc = 0x03, Reply = 0x04, Attention = 0x06, Login7 = 0x10, PreLogin = 0x12, TransactionManager = 0x0E;

        readonly Stream stream;
        readonly Session session;
        readonly MemoryStream reply = new MemoryStream();
        int packetSize = 4096;
        bool inProc;
        string loginDatabase;

        /// <summary>The client's process id when it is known from the connection, else 0.</summary>
        public int ClientProcess;

        public TdsConnection(Stream stream, Session session)
        {
            this.stream = stream;
            this.session = session;
        }

        public void Run()
        {
            while (true)
            {
                byte type, status;
                byte[] message = ReadMessage(out type, out status);
                if (message == null) return;
                // On a reset-connection status this stub only switches back to the login database,
                // while SQL Server also resets the rest of the session state, such as temporary
                // tables and SET options.
                if ((status & 0x18) != 0 && loginDatabase != null) session.Use(loginDatabase);
                switch (type)
                {
                    case PreLogin: AnswerPreLogin(); break;
                    case Login7: AnswerLogin(message); break;
                    case SqlBatch: AnswerBatch(message); break;
                    case Rpc: AnswerRpc(message); break;
                    case Attention: Done(0xFD, 0x20, 0, 0); Flush(); break;
                    // Transaction manager requests get only a bare DONE here, while SQL Server
                    // carries out the begin, commit or rollback they ask for and reports the new
                    // transaction descriptor in an ENVCHANGE token.
                    case TransactionManager: Done(0xFD, 0, 0, 0); Flush(); break;
                    default: throw new InvalidDataException("TDS message type " + type);
                }
            }
        }

        byte[] ReadMessage(out byte type, out byte status)
        {
            var body = new MemoryStream();
            var header = new byte[8];
            type = 0; status = 0;
            while (true)
            {
                if (!ReadFull(header, 8)) return null;
                type = header[0];
                status |= header[1];
                int length = (header[2] << 8) | header[3];
                var data = new byte[length - 8];
                if (!ReadFull(data, data.Length)) return null;
                body.Write(data, 0, data.Length);
                if ((header[1] & 0x01) != 0) return body.ToArray();
            }
        }

        bool ReadFull(byte[] buffer, int count)
        {
            int read = 0;
            while (read < count)
            {
                int n = stream.Read(buffer, read, count - read);
                if (n <= 0) return false;
                read += n;
            }
            return true;
        }

        void Flush()
        {
            byte[] data = reply.ToArray();
            reply.SetLength(0);
            int max = packetSize - 8, offset = 0;
            byte id = 1;
            do
            {
                int n = Math.Min(max, data.Length - offset);
                bool last = offset + n >= data.Length;
                var packet = new byte[n + 8];
                packet[0] = Reply;
                packet[1] = (byte)(last ? 1 : 0);
                packet[2] = (byte)((n + 8) >> 8);
                packet[3] = (byte)(n + 8);
                packet[5] = 51;
                packet[6] = id++;
                Buffer.BlockCopy(data, offset, packet, 8, n);
                stream.Write(packet, 0, packet.Length);
                offset += n;
            } while (offset < data.Length);
            stream.Flush();
        }

        // ---- pre-login and login ----

        void AnswerPreLogin()
        {
            // VERSION, ENCRYPTION (not supported), INSTOPT, MARS, terminator
            var options = new byte[][] { new byte[] { 16, 0, 0x10, 0x27, 0, 0 }, new byte[] { 2 }, new byte[] { 0 }, new byte[] { 0 } };
            // Encryption is answered as not supported, so a client that requires encryption cannot
            // connect here, while SQL Server can negotiate TLS during pre-login.
            byte[] tokens = { 0, 1, 2, 4 };
            int offset = options.Length * 5 + 1;
            var head = new MemoryStream();
            var data = new MemoryStream();
            for (int i = 0; i < options.Length; i++)
            {
                head.WriteByte(tokens[i]);
                head.WriteByte((byte)(offset >> 8)); head.WriteByte((byte)offset);
                head.WriteByte(0); head.WriteByte((byte)options[i].Length);
                data.Write(options[i], 0, options[i].Length);
                offset += options[i].Length;
            }
            head.WriteByte(0xFF);
            reply.Write(head.ToArray(), 0, (int)head.Length);
            reply.Write(data.ToArray(), 0, (int)data.Length);
            Flush();
        }

        void AnswerLogin(byte[] m)
        {
            int size = BitConverter.ToInt32(m, 8);
            string host = LoginString(m, 36), user = LoginString(m, 40), app = LoginString(m, 48), db = LoginString(m, 68);
            int pid = BitConverter.ToInt32(m, 16);
            if (db.Length == 0) db = "master";
            session.HostName = host;
            session.HostProcess = ClientProcess > 0 ? ClientProcess : pid;
            session.Program = app;
            session.Login = user;
            try
            {
                session.Use(db);
            }
            catch (TsqlException e)
            {
                Error(e.Number, e.Message, 0);
                Done(0xFD, 0x02, 0, 0);
                Flush();
                return;
            }
            loginDatabase = db;
            EnvChange(1, db, "master");
            // collation SQL_Latin1_General_CP1_CI_AS
            WriteByte(0xE3); WriteUShort(8); WriteByte(7); WriteByte(5);
            // The collation sent is the same whatever database was chosen, while SQL Server
            // reports the collation of the database in use.
            WriteBytes(new byte[] { 0x09, 0x04, 0xD0, 0x00, 0x34 }); WriteByte(0);
            if (size >= 512 && size <= 32767) packetSize = size;
            EnvChange(4, packetSize.ToString(), "4096");
            // LOGINACK
            string prog = "Microsoft SQL Server";
            WriteByte(0xAD); WriteUShort(1 + 4 + 1 + prog.Length * 2 + 4);
            WriteByte(1); WriteBytes(new byte[] { 0x74, 0, 0, 4 });
            WriteBVarChar(prog);
            WriteBytes(new byte[] { 16, 0, 0x10, 0x27 });
            Done(0xFD, 0, 0, 0);
            Flush();
        }

        static string LoginString(byte[] m, int at)
        {
            int offset = BitConverter.ToUInt16(m, at), length = BitConverter.ToUInt16(m, at + 2);
            return Encoding.Unicode.GetString(m, offset, length * 2);
        }

        void EnvChange(byte type, string value, string old)
        {
            WriteByte(0xE3);
            WriteUShort(1 + 1 + value.Length * 2 + 1 + old.Length * 2);
            WriteByte(type);
            WriteBVarChar(value);
            WriteBVarChar(old);
        }

        // ---- requests ----

        static int SkipHeaders(byte[] m)
        {
            // ALL_HEADERS (TDS 7.2+): its total length comes first
            return m.Length >= 4 ? BitConverter.ToInt32(m, 0) : 0;
        }

        void AnswerBatch(byte[] m)
        {
            int start = SkipHeaders(m);
            string sql = Encoding.Unicode.GetString(m, start, m.Length - start);
            string db = session.Database;
            inProc = false;
            try
            {
                session.ExecuteBatch(sql, new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase), this);
                DatabaseChanged(db);
                Done(0xFD, 0, 0, 0);
            }
            catch (Exception e) when (!(e is IOException))
            {
                int number = e is TsqlException t ? t.Number : 50000;
                Console.Error.WriteLine("session " + session.Spid + ": Msg " + number + ": " + e.Message + " in: " + sql);
                DatabaseChanged(db);
                Error(number, e.Message, 1);
                Done(0xFD, 0x02, 0, 0);
            }
            Flush();
        }

        void DatabaseChanged(string before)
        {
            if (!string.Equals(before, session.Database, StringComparison.Ordinal)) EnvChange(1, session.Database, before);
        }

        void AnswerRpc(byte[] m)
        {
            int pos = SkipHeaders(m);
            int nameLength = BitConverter.ToUInt16(m, pos); pos += 2;
            string name;
            if (nameLength == 0xFFFF)
            {
                int id = BitConverter.ToUInt16(m, pos); pos += 2;
                name = id == 10 ? "sp_executesql" : "#" + id;
            }
            else
            {
                name = Encoding.Unicode.GetString(m, pos, nameLength * 2); pos += nameLength * 2;
            }
            pos += 2; // option flags
            var parameters = new List<RpcParam>();
            while (pos < m.Length && m[pos] != 0x80 && m[pos] != 0xFF && m[pos] != 0xFE)
            {
                var p = new RpcParam();
                int n = m[pos++];
                p.Name = Encoding.Unicode.GetString(m, pos, n * 2); pos += n * 2;
                byte flags = m[pos++];
                p.Output = (flags & 0x01) != 0;
                p.Default = (flags & 0x02) != 0;
                p.Type = TdsType.ReadTypeInfo(m, ref pos);
                p.Value = TdsType.ReadValue(m, ref pos, p.Type);
                parameters.Add(p);
            }
            string db = session.Database;
            inProc = true;
            try
            {
                int status = session.ExecuteRpc(name, parameters, this);
                DatabaseChanged(db);
                if (name != "sp_executesql")
                {
                    WriteByte(0x79); WriteInt(status);
                }
                for (int i = 0; i < parameters.Count; i++)
                {
                    var p = parameters[i];
                    if (!p.Output) continue;
                    WriteByte(0xAC); WriteUShort(i); WriteBVarChar(p.Name); WriteByte(1);
                    WriteInt(0); WriteUShort(0x09);
                    var column = p.Type.AsColumn();
                    TdsType.WriteTypeInfo(reply, column);
                    TdsType.WriteValue(reply, column, p.Value == null ? null : Values.ToClr(Values.ToSqlite(p.Value), column));
                }
                Done(0xFE, 0, 0, 0);
            }
            catch (Exception e) when (!(e is IOException))
            {
                int number = e is TsqlException t ? t.Number : 50000;
                Console.Error.WriteLine("session " + session.Spid + ": Msg " + number + ": " + e.Message + " in: " + name);
                DatabaseChanged(db);
                Error(number, e.Message, 1);
                Done(0xFE, 0x02, 0, 0);
            }
            Flush();
        }

        // ---- IOutput ----

        public void Rows(ResultSet rs)
        {
            WriteByte(0x81);
            WriteUShort(rs.Columns.Count);
            foreach (var c in rs.Columns)
            {
                WriteInt(0);
                // Every result column is flagged nullable, while SQL Server sets this flag from
                // each column's real nullability.
                WriteUShort(0x01 | 0x08);
                TdsType.WriteTypeInfo(reply, c);
                WriteBVarChar(c.Name);
            }
            foreach (var row in rs.Rows)
            {
                WriteByte(0xD1);
                for (int i = 0; i < row.Length; i++) TdsType.WriteValue(reply, rs.Columns[i], row[i]);
            }
            Done(inProc ? (byte)0xFF : (byte)0xFD, 0x11, 0xC1, rs.Rows.Count);
        }

        public void Count(long rows, bool counted)
        {
            Done(inProc ? (byte)0xFF : (byte)0xFD, (ushort)(counted ? 0x11 : 0x01), 0xC3, rows);
        }

        void Error(int number, string message, int line)
        {
            message = message ?? "";
            WriteByte(0xAA);
            WriteUShort(4 + 1 + 1 + 2 + message.Length * 2 + 1 + 1 + 1 + 4);
            WriteInt(number);
            // Every error goes out with state 1, severity 16 and empty server and procedure names,
            // while SQL Server sends each message's own state and severity and its server name.
            WriteByte(1);
            WriteByte(16);
            WriteUShort(message.Length); WriteBytes(Encoding.Unicode.GetBytes(message));
            WriteBVarChar("");
            WriteBVarChar("");
            WriteInt(line);
        }

        void Done(byte token, ushort status, ushort command, long rows)
        {
            WriteByte(token); WriteUShort(status); WriteUShort(command);
            WriteBytes(BitConverter.GetBytes(rows));
        }

        void WriteByte(int b) { reply.WriteByte((byte)b); }
        void WriteUShort(int v) { reply.WriteByte((byte)v); reply.WriteByte((byte)(v >> 8)); }
        void WriteInt(int v) { WriteBytes(BitConverter.GetBytes(v)); }
        void WriteBytes(byte[] b) { reply.Write(b, 0, b.Length); }
        void WriteBVarChar(string s) { WriteByte(s.Length); WriteBytes(Encoding.Unicode.GetBytes(s)); }
    }

    public class RpcParam
    {
        public string Name;
        public bool Output, Default;
        public TdsType Type;
        public object Value;
    }

    /// <summary>A TDS TYPE_INFO as read from a client, or built for a result column.</summary>
    public class TdsType
    {
        public byte Id;
        public int Length;
        public byte Precision, Scale;
        public bool Plp;

        public static TdsType ReadTypeInfo(byte[] m, ref int pos)
        {
            var t = new TdsType { Id = m[pos++] };
            switch (t.Id)
            {
                case 0x26: case 0x68: case 0x6D: case 0x6E: case 0x6F: case 0x24:
                    t.Length = m[pos++]; break;
                case 0x30: t.Length = 1; break;
                case 0x32: t.Length = 1; break;
                case 0x34: t.Length = 2; break;
                case 0x38: t.Length = 4; break;
                case 0x7F: t.Length = 8; break;
                case 0x3E: t.Length = 8; break;
                case 0x3B: t.Length = 4; break;
                case 0x3C: t.Length = 8; break;
                case 0x3D: t.Length = 8; break;
                case 0x3A: t.Length = 4; break;
                case 0x7A: t.Length = 4; break;
                case 0x28: t.Length = 3; break;
                case 0x29: case 0x2A: case 0x2B:
                    t.Scale = m[pos++]; break;
                case 0x6A: case 0x6C:
                    t.Length = m[pos++]; t.Precision = m[pos++]; t.Scale = m[pos++]; break;
                case 0xA7: case 0xAF: case 0xE7: case 0xEF:
                    t.Length = BitConverter.ToUInt16(m, pos); pos += 2; pos += 5;
                    t.Plp = t.Length == 0xFFFF; break;
                case 0xA5: case 0xAD:
                    t.Length = BitConverter.ToUInt16(m, pos); pos += 2;
                    t.Plp = t.Length == 0xFFFF; break;
                case 0x23: case 0x63:
                    t.Length = BitConverter.ToInt32(m, pos); pos += 4 + 5; break;
                case 0x22:
                    t.Length = BitConverter.ToInt32(m, pos); pos += 4; break;
                case 0xF1:
                    t.Plp = true; pos += 1; break;
                default:
                    throw new InvalidDataException("TDS parameter type 0x" + t.Id.ToString("X2"));
            }
            return t;
        }

        public static object ReadValue(byte[] m, ref int pos, TdsType t)
        {
            byte[] data;
            switch (t.Id)
            {
                case 0x30: case 0x32: case 0x34: case 0x38: case 0x7F: case 0x3E: case 0x3B: case 0x3C: case 0x3D: case 0x3A: case 0x7A:
                    data = Take(m, ref pos, t.Length); break;
                case 0xA7: case 0xAF: case 0xE7: case 0xEF: case 0xA5: case 0xAD: case 0xF1:
                    if (t.Plp) { data = ReadPlp(m, ref pos); break; }
                    int n = BitConverter.ToUInt16(m, pos); pos += 2;
                    data = n == 0xFFFF ? null : Take(m, ref pos, n); break;
                case 0x23: case 0x63: case 0x22:
                    int len = BitConverter.ToInt32(m, pos); pos += 4;
                    data = len == -1 ? null : Take(m, ref pos, len); break;
                default:
                    int k = m[pos++];
                    data = k == 0 ? null : Take(m, ref pos, k); break;
            }
            return data == null ? null : Decode(t, data);
        }

        static byte[] Take(byte[] m, ref int pos, int n)
        {
            var b = new byte[n];
            Buffer.BlockCopy(m, pos, b, 0, n);
            pos += n;
            return b;
        }

        static byte[] ReadPlp(byte[] m, ref int pos)
        {
            ulong total = BitConverter.ToUInt64(m, pos); pos += 8;
            if (total == ulong.MaxValue) return null;
            var ms = new MemoryStream();
            while (true)
            {
                int chunk = BitConverter.ToInt32(m, pos); pos += 4;
                if (chunk == 0) break;
                ms.Write(m, pos, chunk); pos += chunk;
            }
            return ms.ToArray();
        }

        static object Decode(TdsType t, byte[] d)
        {
            switch (t.Id)
            {
                case 0x30: return (long)d[0];
                case 0x32: case 0x68: return d[0] != 0;
                case 0x34: case 0x38: case 0x7F: case 0x26:
                    if (d.Length == 1) return (long)d[0];
                    if (d.Length == 2) return (long)BitConverter.ToInt16(d, 0);
                    if (d.Length == 4) return (long)BitConverter.ToInt32(d, 0);
                    return BitConverter.ToInt64(d, 0);
                case 0x3B: return (double)BitConverter.ToSingle(d, 0);
                case 0x3E: return BitConverter.ToDouble(d, 0);
                case 0x6D: return d.Length == 4 ? BitConverter.ToSingle(d, 0) : BitConverter.ToDouble(d, 0);
                case 0x3C: case 0x7A: case 0x6E:
                    long money = d.Length == 4 ? BitConverter.ToInt32(d, 0)
                        : ((long)BitConverter.ToInt32(d, 0) << 32) | BitConverter.ToUInt32(d, 4);
                    return money / 10000m;
                case 0x6A: case 0x6C:
                    var bytes = new byte[16];
                    Buffer.BlockCopy(d, 1, bytes, 0, Math.Min(12, d.Length - 1));
                    return new decimal(BitConverter.ToInt32(bytes, 0), BitConverter.ToInt32(bytes, 4), BitConverter.ToInt32(bytes, 8), d[0] == 0, t.Scale);
                case 0x3D: case 0x3A: case 0x6F:
                    if (d.Length == 4)
                        return new DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(d, 0)).AddMinutes(BitConverter.ToUInt16(d, 2));
                    return new DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(d, 0)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(d, 4) * 10 / 3.0));
                case 0x28: return DateFromDays(d, 0);
                case 0x2A: case 0x2B:
                    int tl = d.Length - 3 - (t.Id == 0x2B ? 2 : 0);
                    return DateFromDays(d, tl).Add(TimeFrom(d, tl, t.Scale));
                case 0x29: return DateTime.MinValue.Add(TimeFrom(d, d.Length, t.Scale)).ToString("HH:mm:ss");
                case 0x24: return new Guid(d).ToString().ToUpperInvariant();
                case 0xA7: case 0xAF: case 0x23: return Values.Ansi.GetString(d);
                case 0xE7: case 0xEF: case 0x63: case 0xF1: return Encoding.Unicode.GetString(d);
                default: return d;
            }
        }

        static DateTime DateFromDays(byte[] d, int at)
        {
            return new DateTime(1, 1, 1).AddDays(d[at] | (d[at + 1] << 8) | (d[at + 2] << 16));
        }

        static TimeSpan TimeFrom(byte[] d, int length, int scale)
        {
            long v = 0;
            for (int i = length - 1; i >= 0; i--) v = (v << 8) | d[i];
            for (int i = scale; i < 7; i++) v *= 10;
            return new TimeSpan(v);
        }

        // ---- result columns ----

        public static void WriteTypeInfo(Stream s, Column c)
        {
            switch (c.Type)
            {
                case SqlType.Int: s.WriteByte(0x26); s.WriteByte(4); break;
                case SqlType.BigInt: s.WriteByte(0x26); s.WriteByte(8); break;
                case SqlType.SmallInt: s.WriteByte(0x26); s.WriteByte(2); break;
                case SqlType.TinyInt: s.WriteByte(0x26); s.WriteByte(1); break;
                case SqlType.Bit: s.WriteByte(0x68); s.WriteByte(1); break;
                case SqlType.Float: s.WriteByte(0x6D); s.WriteByte(8); break;
                case SqlType.Money: s.WriteByte(0x6E); s.WriteByte(8); break;
                case SqlType.DateTime: s.WriteByte(0x6F); s.WriteByte(8); break;
                // Decimal columns always claim precision 38, while SQL Server reports the column's
                // declared precision.
                case SqlType.Decimal: s.WriteByte(0x6C); s.WriteByte(17); s.WriteByte(38); s.WriteByte((byte)c.Scale); break;
                case SqlType.NVarChar:
                    s.WriteByte(0xE7);
                    int n = c.Max ? 0xFFFF : 8000;
                    s.WriteByte((byte)n); s.WriteByte((byte)(n >> 8));
                    s.Write(new byte[] { 0x09, 0x04, 0xD0, 0x00, 0x34 }, 0, 5);
                    break;
                case SqlType.VarBinary:
                    s.WriteByte(0xA5);
                    int b = c.Max ? 0xFFFF : 8000;
                    s.WriteByte((byte)b); s.WriteByte((byte)(b >> 8));
                    break;
            }
        }

        /// <summary>Writes a result value; v is already of the column's .NET type (or null).</summary>
        public static void WriteValue(Stream s, Column c, object v)
        {
            byte[] d = null;
            if (v != null)
            {
                switch (c.Type)
                {
                    case SqlType.Int: d = BitConverter.GetBytes(Convert.ToInt32(v)); break;
                    case SqlType.BigInt: d = BitConverter.GetBytes(Convert.ToInt64(v)); break;
                    case SqlType.SmallInt: d = BitConverter.GetBytes(Convert.ToInt16(v)); break;
                    case SqlType.TinyInt: d = new[] { Convert.ToByte(v) }; break;
                    case SqlType.Bit: d = new[] { (byte)(Convert.ToBoolean(v) ? 1 : 0) }; break;
                    case SqlType.Float: d = BitConverter.GetBytes(Convert.ToDouble(v)); break;
                    case SqlType.Money:
                        long money = (long)decimal.Round(Convert.ToDecimal(v) * 10000m);
                        d = new byte[8];
                        Buffer.BlockCopy(BitConverter.GetBytes((int)(money >> 32)), 0, d, 0, 4);
                        Buffer.BlockCopy(BitConverter.GetBytes((uint)money), 0, d, 4, 4);
                        break;
                    case SqlType.DateTime:
                        var dt = (DateTime)v;
                        int days = (int)(dt.Date - new DateTime(1900, 1, 1)).TotalDays;
                        uint ticks = (uint)Math.Round(dt.TimeOfDay.TotalMilliseconds * 0.3);
                        d = new byte[8];
                        Buffer.BlockCopy(BitConverter.GetBytes(days), 0, d, 0, 4);
                        Buffer.BlockCopy(BitConverter.GetBytes(ticks), 0, d, 4, 4);
                        break;
                    case SqlType.Decimal:
                        decimal m = decimal.Round(Convert.ToDecimal(v), c.Scale);
                        var bits = decimal.GetBits(m);
                        int scale = (bits[3] >> 16) & 0xFF;
                        var mant = new System.Numerics.BigInteger(Math.Abs(m) * Pow10(c.Scale - scale) * Pow10(scale));
                        var raw = new byte[16];
                        var mb = mant.ToByteArray();
                        Buffer.BlockCopy(mb, 0, raw, 0, Math.Min(16, mb.Length));
                        d = new byte[17];
                        d[0] = (byte)(m < 0 ? 0 : 1);
                        Buffer.BlockCopy(raw, 0, d, 1, 16);
                        break;
                    case SqlType.NVarChar: d = Encoding.Unicode.GetBytes(v.ToString()); break;
                    case SqlType.VarBinary: d = (byte[])v; break;
                }
            }
            bool varLength = c.Type == SqlType.NVarChar || c.Type == SqlType.VarBinary;
            if (varLength && c.Max)
            {
                if (d == null) { s.Write(BitConverter.GetBytes(ulong.MaxValue), 0, 8); return; }
                s.Write(BitConverter.GetBytes((ulong)d.Length), 0, 8);
                if (d.Length > 0) { s.Write(BitConverter.GetBytes(d.Length), 0, 4); s.Write(d, 0, d.Length); }
                s.Write(BitConverter.GetBytes(0), 0, 4);
            }
            else if (varLength)
            {
                int n = d == null ? 0xFFFF : d.Length;
                s.WriteByte((byte)n); s.WriteByte((byte)(n >> 8));
                if (d != null) s.Write(d, 0, d.Length);
            }
            else
            {
                s.WriteByte((byte)(d == null ? 0 : d.Length));
                if (d != null) s.Write(d, 0, d.Length);
            }
        }

        static decimal Pow10(int n)
        {
            decimal r = 1;
            for (int i = 0; i < n; i++) r *= 10;
            return r;
        }

        public Column AsColumn()
        {
            var c = new Column { Max = Plp };
            switch (Id)
            {
                case 0x30: c.Type = SqlType.TinyInt; break;
                case 0x34: c.Type = SqlType.SmallInt; break;
                case 0x38: c.Type = SqlType.Int; break;
                case 0x7F: c.Type = SqlType.BigInt; break;
                case 0x32: c.Type = SqlType.Bit; break;
                case 0x3E: case 0x3B: c.Type = SqlType.Float; break;
                case 0x3C: case 0x7A: c.Type = SqlType.Money; break;
                case 0x3D: case 0x3A: case 0x28: case 0x2A: c.Type = SqlType.DateTime; break;
                case 0x26: c.Type = Length == 8 ? SqlType.BigInt : Length == 2 ? SqlType.SmallInt : Length == 1 ? SqlType.TinyInt : SqlType.Int; break;
                case 0x68: c.Type = SqlType.Bit; break;
                case 0x6D: c.Type = SqlType.Float; break;
                case 0x6E: c.Type = SqlType.Money; break;
                case 0x6F: c.Type = SqlType.DateTime; break;
                case 0x6A: case 0x6C: c.Type = SqlType.Decimal; c.Scale = Scale; break;
                case 0xA5: case 0xAD: c.Type = SqlType.VarBinary; break;
                default: c.Type = SqlType.NVarChar; break;
            }
            return c;
        }
    }
}
