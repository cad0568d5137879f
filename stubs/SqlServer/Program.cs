// Stand-in for Microsoft SQL Server as System.Data.SqlClient sees it: a TDS 7.4 listener on 127.0.0.1 that
// runs every request on PostgreSQL (Npgsql). Only CONVERT(type, x) -> CAST(x AS type), LIKE -> ILIKE and
// @name -> $n are rewritten; text + text is an operator that start creates in the database.
// Usage: SqlServer [port, default $SQLSERVER_PORT or 1433] [PostgreSQL port, default $PGPORT or 5432]
using IsolationLevel = System.Data.IsolationLevel;
using System.Globalization;
using System.Net;
using System.Net.Sockets;
using System.Numerics;
using System.Text;
using Npgsql;
using NpgsqlTypes;

// Accepts each loopback connection on its own background thread and answers it with TDS messages.
// Logins, SQL batches, sp_executesql calls and transaction requests all run on a PostgreSQL
// connection opened with the client's own login name, password and database. Each request's reply
// is built token by token in a memory buffer and sent as response packets once the request is
// handled.
Encoding.RegisterProvider(CodePagesEncodingProvider.Instance);
int port = int.Parse(args.Length > 0 ? args[0] : Environment.GetEnvironmentVariable("SQLSERVER_PORT") ?? "1433");
Tds.PgPort = int.Parse(args.Length > 1 ? args[1] : Environment.GetEnvironmentVariable("PGPORT") ?? "5432");
var listener = new TcpListener(IPAddress.Loopback, port);
listener.Start();
while (true)
{
    var client = listener.AcceptTcpClient();
    new Thread(() => new Tds(client).Run()) { IsBackground = true }.Start();
}

class Tds(TcpClient client)
{
    public static int PgPort;
    static readonly Encoding U = Encoding.Unicode;
    static readonly byte[] Collation = { 0x11, 0x04, 0x10, 0, 0 }; // Japanese (LCID 0x411), case-insensitive
    readonly NetworkStream net = client.GetStream();
    readonly MemoryStream buf = new();
    BinaryWriter w;
    NpgsqlConnection db;
    NpgsqlTransaction tx;
    long txNo;
    byte[] m;
    int p;

    public void Run()
    {
        w = new BinaryWriter(buf);
        try
        {
            while (Receive(out byte type, out byte status))
            {
                // A reset-connection flag only rolls back the open transaction here; SQL Server
                // also resets other session state, such as temporary tables and SET options.
                if ((status & 0x08) != 0 && tx != null) { tx.Rollback(); tx = null; }
                if (type is 0x01 or 0x03 or 0x0E) p = BitConverter.ToInt32(m, 0); // skip ALL_HEADERS
                switch (type)
                {
                    case 0x12: PreLogin(); break;
                    case 0x10: if (!Login()) { Send(); return; } break;
                    case 0x01: Exec(U.GetString(m, p, m.Length - p), null, false); break;
                    case 0x03: Rpc(); break;
                    case 0x0E: Tran(); break;
                    // An attention is read only after the previous request has finished, so it
                    // cancels nothing; SQL Server stops the running request.
                    case 0x06: Done(0xFD, 0x20, 0, -1); break;
                }
                Send();
            }
        }
        catch (Exception e) { Console.Error.WriteLine(e); }
        finally { db?.Dispose(); client.Dispose(); }
    }

    bool Receive(out byte type, out byte status)
    {
        var ms = new MemoryStream();
        var h = new byte[8];
        type = status = 0;
        do
        {
            if (!ReadFull(h)) return false;
            type = h[0];
            status |= h[1];
            var body = new byte[(h[2] << 8 | h[3]) - 8];
            if (!ReadFull(body)) return false;
            ms.Write(body);
        } while ((h[1] & 1) == 0);
        m = ms.ToArray();
        p = 0;
        return true;
    }

    bool ReadFull(byte[] b)
    {
        for (int n = 0, r; n < b.Length; n += r)
            if ((r = net.Read(b, n, b.Length - n)) == 0) return false;
        return true;
    }

    void Send()
    {
        var data = buf.ToArray();
        buf.SetLength(0);
        int off = 0;
        byte id = 0;
        do
        {
            int n = Math.Min(4088, data.Length - off);
            // Packets are always 4096 bytes at most, whatever packet size the login asked for,
            // whereas SQL Server uses the negotiated size.
            net.Write(new byte[] { 4, (byte)(off + n == data.Length ? 1 : 0), (byte)((n + 8) >> 8), (byte)(n + 8), 0, 0, ++id, 0 });
            net.Write(data, off, n);
            off += n;
        } while (off < data.Length);
    }

    void PreLogin()
    {
        // version 11.0, encryption not supported, instance, thread id, no MARS
        byte[][] opts = { new byte[] { 11, 0, 0x0C, 0x38, 0, 0 }, new byte[] { 2 }, new byte[] { 0 }, new byte[4], new byte[] { 0 } };
        int off = opts.Length * 5 + 1;
        for (int i = 0; i < opts.Length; i++)
        {
            w.Write((byte)i); w.Write((byte)(off >> 8)); w.Write((byte)off); w.Write((byte)0); w.Write((byte)opts[i].Length);
            off += opts[i].Length;
        }
        w.Write((byte)0xFF);
        foreach (var o in opts) w.Write(o);
    }

    bool Login()
    {
        string F(int at) => U.GetString(m, BitConverter.ToUInt16(m, at), BitConverter.ToUInt16(m, at + 2) * 2);
        string user = F(40), database = F(68);
        var pw = new byte[BitConverter.ToUInt16(m, 46) * 2];
        for (int i = 0, o = BitConverter.ToUInt16(m, 44); i < pw.Length; i++)
        {
            int b = m[o + i] ^ 0xA5;
            pw[i] = (byte)(b << 4 | b >> 4);
        }
        try
        {
            // The login is checked only by PostgreSQL against its own roles, not against SQL
            // Server logins.
            db = new NpgsqlConnection(new NpgsqlConnectionStringBuilder
            { Host = "127.0.0.1", Port = PgPort, Username = user, Password = U.GetString(pw), Database = database, Pooling = false, IncludeErrorDetail = true }.ConnectionString);
            db.Open();
        }
        catch (Exception e)
        {
            Error(18456, 14, $"Login failed for user '{user}'. {e.Message}");
            Done(0xFD, 2, 0, -1);
            return false;
        }
        Token(0xAD, () => { w.Write((byte)1); w.Write(new byte[] { 0x74, 0, 0, 4 }); B("pelrevik SQL Server stand-in"); w.Write(new byte[] { 11, 0, 0x0C, 0x38 }); });
        Env(1, U.GetBytes(database), U.GetBytes("master"), true);
        Env(7, Collation, [], false);
        Done(0xFD, 0, 0, -1);
        return true;
    }

    void Tran()
    {
        int kind = BitConverter.ToUInt16(m, p);
        try
        {
            // Only begin, commit and rollback requests do anything; a save-point or other
            // transaction-manager request gets a plain DONE and changes nothing, unlike SQL
            // Server.
            if (kind == 5)
            {
                tx = db.BeginTransaction(m[p + 2] switch
                {
                    1 => IsolationLevel.ReadUncommitted, 3 => IsolationLevel.RepeatableRead,
                    4 => IsolationLevel.Serializable, 5 => IsolationLevel.Snapshot, _ => IsolationLevel.ReadCommitted
                });
                Env(8, BitConverter.GetBytes(++txNo), [], false);
            }
            else if (kind is 7 or 8)
            {
                if (kind == 7) tx?.Commit(); else tx?.Rollback();
                tx = null;
                Env((byte)(kind + 2), [], BitConverter.GetBytes(txNo), false);
            }
            Done(0xFD, 0, 0, -1);
        }
        catch (Exception e) { Error(50000, 16, e.Message); Done(0xFD, 2, 0, -1); }
    }

    void Rpc()
    {
        try
        {
            int nl = U16();
            string name = nl == 0xFFFF ? null : U.GetString(m, (p += nl * 2) - nl * 2, nl * 2);
            int id = nl == 0xFFFF ? U16() : 0;
            p += 2; // option flags
            var pars = new List<(string Name, object Value)>();
            while (p < m.Length)
            {
                int n = m[p++];
                string pn = U.GetString(m, p, n * 2);
                p += n * 2 + 1; // name, status flags
                pars.Add((pn, Value()));
            }
            // Only sp_executesql, by name or by id 10, is run; SQL Server runs any stored
            // procedure, including sp_prepare and sp_execute.
            if (id != 10 && !"sp_executesql".Equals(name, StringComparison.OrdinalIgnoreCase))
                throw new NotSupportedException($"Could not find stored procedure '{name ?? id.ToString()}'.");
            // The declaration string in the second parameter is ignored and output parameters get
            // no RETURNVALUE tokens, unlike SQL Server, which honors declared types and returns
            // output values.
            Exec((string)pars[0].Value, pars.Skip(2).ToList(), true);
        }
        catch (Exception e) { Error(50000, 16, e.Message); Done(0xFE, 2, 0, -1); }
    }

    int U16() => BitConverter.ToUInt16(m, (p += 2) - 2);

    object Value()
    {
        byte t = m[p++];
        if (t is 0xE7 or 0xEF or 0xA7 or 0xAF or 0xA5 or 0xAD)
        {
            int max = U16();
            if (t is not (0xA5 or 0xAD)) p += 5;
            byte[] data;
            if (max == 0xFFFF)
            {
                if (BitConverter.ToUInt64(m, p) == ulong.MaxValue) { p += 8; return null; }
                var ms = new MemoryStream();
                for (p += 8; ;)
                {
                    int n = BitConverter.ToInt32(m, p);
                    p += 4;
                    if (n == 0) break;
                    ms.Write(m, p, n);
                    p += n;
                }
                data = ms.ToArray();
            }
            else
            {
                int n = U16();
                if (n == 0xFFFF) return null;
                data = m[p..(p += n)];
            }
            return t is 0xE7 or 0xEF ? U.GetString(data) : t is 0xA7 or 0xAF ? Encoding.GetEncoding(932).GetString(data) : data;
        }
        int scale = 0;
        if (t is 0x6A or 0x6C) { p += 2; scale = m[p++]; }
        else if (t is 0x2A) scale = m[p++];
        else if (t is not 0x28) p++;
        int len = m[p++], s = p;
        p += len;
        if (len == 0) return null;
        DateTime Date(int at) => new DateTime(1, 1, 1).AddDays(m[at] | m[at + 1] << 8 | m[at + 2] << 16);
        switch (t)
        {
            case 0x26: return len switch { 1 => (short)m[s], 2 => BitConverter.ToInt16(m, s), 4 => BitConverter.ToInt32(m, s), _ => (object)BitConverter.ToInt64(m, s) };
            case 0x68: return m[s] != 0;
            case 0x6D: return len == 4 ? BitConverter.ToSingle(m, s) : BitConverter.ToDouble(m, s);
            case 0x24: return new Guid(m.AsSpan(s, 16));
            case 0x6A: case 0x6C:
                var b = new byte[16];
                Array.Copy(m, s + 1, b, 0, len - 1);
                return new decimal(BitConverter.ToInt32(b, 0), BitConverter.ToInt32(b, 4), BitConverter.ToInt32(b, 8), m[s] == 0, (byte)scale);
            case 0x6F:
                return len == 4 ? new DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(m, s)).AddMinutes(BitConverter.ToUInt16(m, s + 2))
                    : new DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(m, s)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(m, s + 4) / 0.3));
            case 0x28: return Date(s);
            case 0x2A:
                long units = 0;
                for (int i = len - 4; i >= 0; i--) units = units << 8 | m[s + i];
                return Date(s + len - 3).AddTicks(units * (long)Math.Pow(10, 7 - scale));
        }
        throw new NotSupportedException($"Parameter type 0x{t:X2} is not supported.");
    }

    void Exec(string sql, List<(string Name, object Value)> pars, bool rpc)
    {
        byte inner = rpc ? (byte)0xFF : (byte)0xFD;
        try
        {
            using var cmd = new NpgsqlCommand(Translate(sql, pars?.Select(x => x.Name).ToList()), db, tx) { CommandTimeout = 0 };
            foreach (var (_, v) in pars ?? [])
                cmd.Parameters.Add(v is string or null ? new NpgsqlParameter { NpgsqlDbType = NpgsqlDbType.Unknown, Value = v ?? DBNull.Value } : new NpgsqlParameter { Value = v });
            using var r = cmd.ExecuteReader();
            do if (r.FieldCount > 0) Rows(r, inner); while (r.NextResult());
            foreach (var st in r.Statements)
                if (st.StatementType is StatementType.Insert or StatementType.Update or StatementType.Delete or StatementType.Merge)
                    Done(inner, 1, 0, st.RecordsAffected);
            if (rpc) { w.Write((byte)0x79); w.Write(0); Done(0xFE, 0, 0, -1); }
            else Done(0xFD, 0, 0, -1);
        }
        catch (Exception e)
        {
            // Every failure is reported as error 50000, class 16, instead of the specific error
            // number SQL Server would send.
            Error(50000, 16, e is PostgresException pe ? $"{pe.SqlState}: {pe.MessageText}{(pe.Detail == null ? "" : " " + pe.Detail)}" : e.Message);
            Done(rpc ? (byte)0xFE : (byte)0xFD, 2, 0, -1);
        }
    }

    void Rows(NpgsqlDataReader r, byte inner)
    {
        int n = r.FieldCount;
        var kind = new TypeCode[n];
        var rows = new List<object[]>();
        for (int i = 0; i < n; i++)
        {
            var type = r.GetFieldType(i);
            kind[i] = type == typeof(DateOnly) ? TypeCode.DateTime : Type.GetTypeCode(type);
            if (kind[i] is not (TypeCode.Int16 or TypeCode.Int32 or TypeCode.Int64 or TypeCode.Decimal or TypeCode.Boolean or TypeCode.Single or TypeCode.Double or TypeCode.DateTime))
                kind[i] = TypeCode.String;
        }
        while (r.Read())
        {
            var v = new object[n];
            for (int i = 0; i < n; i++)
                v[i] = r.IsDBNull(i) ? null : kind[i] switch
                {
                    TypeCode.String => Convert.ToString(r.GetValue(i), CultureInfo.InvariantCulture),
                    TypeCode.DateTime => r.GetFieldValue<DateTime>(i),
                    _ => r.GetValue(i)
                };
            rows.Add(v);
        }
        var scale = new int[n];
        w.Write((byte)0x81);
        w.Write((ushort)n);
        for (int i = 0; i < n; i++)
        {
            w.Write(0);
            w.Write((ushort)1); // nullable
            // Columns are described only as intN, bit, 8-byte float, datetime, decimal(38, s) or
            // nvarchar(max) with the fixed Japanese collation, whatever their PostgreSQL type; SQL
            // Server reports each column's declared type, so a real or date column arrives here as
            // float or datetime.
            switch (kind[i])
            {
                case TypeCode.Int16: w.Write(new byte[] { 0x26, 2 }); break;
                case TypeCode.Int32: w.Write(new byte[] { 0x26, 4 }); break;
                case TypeCode.Int64: w.Write(new byte[] { 0x26, 8 }); break;
                case TypeCode.Boolean: w.Write(new byte[] { 0x68, 1 }); break;
                case TypeCode.Single: case TypeCode.Double: w.Write(new byte[] { 0x6D, 8 }); break;
                case TypeCode.DateTime: w.Write(new byte[] { 0x6F, 8 }); break;
                case TypeCode.Decimal:
                    // precision 38; the scale is the largest of the values' (PostgreSQL keeps a column's declared scale)
                    scale[i] = rows.Select(x => x[i] is decimal d ? d.Scale : 0).DefaultIfEmpty(0).Max();
                    w.Write(new byte[] { 0x6A, 17, 38, (byte)scale[i] });
                    break;
                default: w.Write((byte)0xE7); w.Write((ushort)0xFFFF); w.Write(Collation); break;
            }
            B(r.GetName(i));
        }
        foreach (var v in rows)
        {
            w.Write((byte)0xD1);
            for (int i = 0; i < n; i++)
            {
                object x = v[i];
                if (x == null) { if (kind[i] == TypeCode.String) w.Write(ulong.MaxValue); else w.Write((byte)0); continue; }
                switch (kind[i])
                {
                    case TypeCode.Int16: w.Write((byte)2); w.Write((short)x); break;
                    case TypeCode.Int32: w.Write((byte)4); w.Write((int)x); break;
                    case TypeCode.Int64: w.Write((byte)8); w.Write((long)x); break;
                    case TypeCode.Boolean: w.Write((byte)1); w.Write((bool)x); break;
                    case TypeCode.Single: case TypeCode.Double: w.Write((byte)8); w.Write(Convert.ToDouble(x)); break;
                    case TypeCode.DateTime:
                        var dt = (DateTime)x;
                        w.Write((byte)8);
                        w.Write((dt.Date - new DateTime(1900, 1, 1)).Days);
                        w.Write((uint)Math.Min(25919999, Math.Round(dt.TimeOfDay.TotalMilliseconds * 0.3)));
                        break;
                    case TypeCode.Decimal:
                        var d = (decimal)x;
                        var mag = BigInteger.Parse(Math.Abs(d).ToString("F" + scale[i], CultureInfo.InvariantCulture).Replace(".", ""));
                        var bytes = new byte[16];
                        mag.ToByteArray(true).CopyTo(bytes, 0);
                        w.Write((byte)17); w.Write((byte)(d < 0 ? 0 : 1)); w.Write(bytes);
                        break;
                    default:
                        var s = U.GetBytes((string)x);
                        w.Write((ulong)s.Length);
                        if (s.Length > 0) { w.Write(s.Length); w.Write(s); }
                        w.Write(0);
                        break;
                }
            }
        }
        Done(inner, 1, 0xC1, rows.Count);
    }

    void Done(byte token, int status, int curCmd, long count)
    {
        w.Write(token);
        w.Write((ushort)(count >= 0 ? status | 0x10 : status));
        w.Write((ushort)curCmd);
        w.Write(Math.Max(count, 0));
    }

    void Error(int number, byte cls, string msg) =>
        Token(0xAA, () => { w.Write(number); w.Write((byte)1); w.Write(cls); w.Write((ushort)msg.Length); w.Write(U.GetBytes(msg)); B("pelrevik"); B(""); w.Write(1); });

    void Env(byte type, byte[] newValue, byte[] oldValue, bool chars) => Token(0xE3, () =>
    {
        w.Write(type);
        w.Write((byte)(chars ? newValue.Length / 2 : newValue.Length)); w.Write(newValue);
        w.Write((byte)(chars ? oldValue.Length / 2 : oldValue.Length)); w.Write(oldValue);
    });

    void Token(byte token, Action body)
    {
        w.Write(token);
        long at = buf.Position;
        w.Write((ushort)0);
        body();
        long end = buf.Position;
        buf.Position = at;
        w.Write((ushort)(end - at - 2));
        buf.Position = end;
    }

    void B(string s) { w.Write((byte)s.Length); w.Write(U.GetBytes(s)); }

    // T-SQL -> PostgreSQL: CONVERT(type, x[, style]) -> CAST(x AS type) (bare DECIMAL is DECIMAL(18,0) in T-SQL;
    // to an integer type through tsql_int, since T-SQL gives 0 for a blank string),
    // LIKE -> ILIKE (SQL Server's default collation ignores case), @name -> $n for sp_executesql parameters.
    static string Translate(string s, List<string> names)
    {
        var o = new StringBuilder();
        for (int i = 0; i < s.Length;)
        {
            int e = Skip(s, i);
            if (e > i + 1 || !Word(s[i])) { o.Append(s, i, e - i); i = e; continue; }
            while (e < s.Length && Word(s[e])) e++;
            string word = s[i..e];
            int k = word[0] == '@' && names != null ? names.FindIndex(x => x.Equals(word, StringComparison.OrdinalIgnoreCase)) : -1;
            if (k >= 0) o.Append('$').Append(k + 1);
            else if (word.Equals("LIKE", StringComparison.OrdinalIgnoreCase)) o.Append("ILIKE");
            else if (word.Equals("CONVERT", StringComparison.OrdinalIgnoreCase) && Args(s, e, out var a, out int end) && a.Count >= 2)
            {
                string type = a[0].Trim();
                if (type.Equals("DECIMAL", StringComparison.OrdinalIgnoreCase) || type.Equals("NUMERIC", StringComparison.OrdinalIgnoreCase)) type += "(18,0)";
                // T-SQL converts a blank string to 0 for integer types; tsql_int (made by start) does that
                bool integer = type.ToUpperInvariant() is "INT" or "INTEGER" or "BIGINT" or "SMALLINT";
                o.Append("CAST(").Append(integer ? "tsql_int(" : "").Append(Translate(a[1], names)).Append(integer ? ")" : "").Append(" AS ").Append(type).Append(')');
                e = end;
            }
            else o.Append(word);
            i = e;
        }
        return o.ToString();
    }

    static bool Word(char c) => char.IsLetterOrDigit(c) || c is '_' or '@' or '#' or '$';

    // end of the literal, quoted name or comment starting at i; i + 1 for anything else
    static int Skip(string s, int i)
    {
        char c = s[i];
        if (c is '\'' or '"')
        {
            for (int j = i + 1; j < s.Length; j++)
                if (s[j] == c) { if (j + 1 < s.Length && s[j + 1] == c) j++; else return j + 1; }
            return s.Length;
        }
        if (c == '-' && i + 1 < s.Length && s[i + 1] == '-') { int j = s.IndexOf('\n', i); return j < 0 ? s.Length : j; }
        if (c == '/' && i + 1 < s.Length && s[i + 1] == '*') { int j = s.IndexOf("*/", i + 2, StringComparison.Ordinal); return j < 0 ? s.Length : j + 2; }
        return i + 1;
    }

    // the comma-separated arguments of the parenthesis that opens at (or after blanks from) i
    static bool Args(string s, int i, out List<string> args, out int end)
    {
        args = new List<string>();
        end = i;
        while (i < s.Length && char.IsWhiteSpace(s[i])) i++;
        if (i >= s.Length || s[i] != '(') return false;
        int depth = 0, start = i + 1;
        for (int k = i + 1; k < s.Length;)
        {
            int e = Skip(s, k);
            if (e > k + 1) { k = e; continue; }
            if (s[k] == '(') depth++;
            else if (s[k] == ')' && depth-- == 0) { args.Add(s[start..k]); end = k + 1; return true; }
            else if (s[k] == ',' && depth == 0) { args.Add(s[start..k]); start = k + 1; }
            k++;
        }
        return false;
    }
}
