// SQL Server stand-in for SYROVEL (TDS → PostgreSQL): TDS 7.4 packets, tokens, column types and RPC parameters.
using System.Numerics;
using System.Text;
using NpgsqlTypes;

namespace SqlServerStandIn;

/// <summary>Whole TDS messages over the client's socket.</summary>
sealed class TdsStream(Stream net)
{
    public int PacketSize = 4096;
    byte packetId;

    /// <summary>Reads packets up to the end of a message; null when the client has gone.</summary>
    public (byte Type, byte[] Data)? Read()
    {
        var ms = new MemoryStream();
        var hdr = new byte[8];
        try
        {
            while (true)
            {
                net.ReadExactly(hdr, 0, 8);
                var body = new byte[((hdr[2] << 8) | hdr[3]) - 8];
                net.ReadExactly(body, 0, body.Length);
                ms.Write(body);
                if ((hdr[1] & 1) != 0) return (hdr[0], ms.ToArray());
            }
        }
        catch (Exception e) when (e is IOException or EndOfStreamException or ObjectDisposedException) { return null; }
    }

    public void Send(byte type, byte[] payload)
    {
        int off = 0;
        do
        {
            int n = Math.Min(PacketSize - 8, payload.Length - off);
            var p = new byte[n + 8];
            p[0] = type;
            p[1] = (byte)(off + n >= payload.Length ? 1 : 0);
            p[2] = (byte)((n + 8) >> 8); p[3] = (byte)(n + 8);
            // Every packet carries SPID 51, while SQL Server gives each session its own id.
            p[5] = 51;                                   // SPID
            p[6] = ++packetId;
            Buffer.BlockCopy(payload, off, p, 8, n);
            net.Write(p);
            off += n;
        } while (off < payload.Length);
    }
}

/// <summary>A result column: its TDS type and size.</summary>
sealed class Col
{
    public const byte IntN = 0x26, BitN = 0x68, FltN = 0x6D, DecimalN = 0x6A, DateTimeN = 0x6F, DateN = 0x28, NVarChar = 0xE7, NChar = 0xEF;
    public string Name = "";
    public byte Type;
    public int Size;              // INTN/FLTN bytes; NVARCHAR/NCHAR max bytes, 0xFFFF for MAX
    public byte Precision, Scale;
}

/// <summary>Builds the tokens of one reply (little-endian as TDS wants).</summary>
sealed class Tokens
{
    public const byte Done = 0xFD, DoneProc = 0xFE, DoneInProc = 0xFF;
    public const int More = 0x1, Error = 0x2, Count = 0x10, Attn = 0x20;
    public const int CmdSelect = 0xC1, CmdInsert = 0xC3, CmdDelete = 0xC4, CmdUpdate = 0xC5;
    // Polish_CI_AS: LCID 0x415, so SqlClient sends varchar in code page 1250.
    public static readonly byte[] Collation = [0x15, 0x04, 0xD0, 0x00, 0x00];
    public static readonly Encoding VarcharEncoding;
    static Tokens() { Encoding.RegisterProvider(CodePagesEncodingProvider.Instance); VarcharEncoding = Encoding.GetEncoding(1250); }

    readonly MemoryStream ms = new();
    long lastDone = -1;
    public byte[] ToArray() => ms.ToArray();

    void B(int v) => ms.WriteByte((byte)v);
    void U16(int v) { B(v); B(v >> 8); }
    void I32(int v) { U16(v); U16(v >> 16); }
    void I64(long v) { I32((int)v); I32((int)(v >> 32)); }
    void Raw(byte[] b) => ms.Write(b);
    void BStr(string s) { s = s.Length > 255 ? s[..255] : s; B(s.Length); Raw(Encoding.Unicode.GetBytes(s)); }
    long Begin(byte token) { B(token); U16(0); return ms.Position; }
    void End(long start)
    {
        long end = ms.Position, len = end - start;
        ms.Position = start - 2; U16((int)len); ms.Position = end;
    }

    public void DoneToken(byte token, int status, int cmd, long count)
    {
        B(token); lastDone = ms.Position; U16(status); U16(cmd); I64(count);
    }

    /// <summary>Ends a batch reply: the last DONE loses DONE_MORE (or a plain DONE is added).</summary>
    public void Final()
    {
        if (lastDone >= 0 && lastDone + 12 == ms.Length)
        {
            var b = ms.GetBuffer();
            b[lastDone] &= unchecked((byte)~More);
        }
        else DoneToken(Done, 0, 0, 0);
    }

    public void ErrorToken(string msg, int number = 50000, int cls = 16)
    {
        // The message is cut to 4000 characters. The state is always 1, the server name is fixed,
        // the procedure name is empty and the line number is always 1, whatever statement failed.
        if (msg.Length > 4000) msg = msg[..4000];
        long s = Begin(0xAA);
        I32(number); B(1); B(cls);
        U16(msg.Length); Raw(Encoding.Unicode.GetBytes(msg));
        BStr("SYROVEL"); BStr(""); I32(1);
        End(s);
    }

    public void EnvChange(int type, string newValue, string oldValue)
    {
        long s = Begin(0xE3); B(type); BStr(newValue); BStr(oldValue); End(s);
    }

    public void EnvCollation()
    {
        long s = Begin(0xE3); B(7); B(Collation.Length); Raw(Collation); B(0); End(s);
    }

    public void LoginAck()
    {
        long s = Begin(0xAD);
        B(1); Raw([0x74, 0x00, 0x00, 0x04]);            // TDS 7.4
        // The reply always claims version 11.0.2100, whatever PostgreSQL server is behind the
        // session.
        BStr("Microsoft SQL Server"); Raw([11, 0, 0x08, 0x34]);   // 11.0.2100
        End(s);
    }

    public void ReturnStatus(int v) { B(0x79); I32(v); }

    public void ColMetadata(List<Col> cols)
    {
        B(0x81); U16(cols.Count);
        foreach (var c in cols)
        {
            // Each column is marked nullable and read/write, and has user type 0, whatever its
            // real definition in PostgreSQL.
            I32(0); U16(0x0005);                         // user type; nullable, read/write
            B(c.Type);
            switch (c.Type)
            {
                case Col.DecimalN: B(17); B(c.Precision); B(c.Scale); break;
                case Col.DateN: break;
                case Col.NVarChar: case Col.NChar: U16(c.Size); Raw(Collation); break;
                default: B(c.Size); break;
            }
            BStr(c.Name);
        }
    }

    public void Row(List<Col> cols, object[] values)
    {
        B(0xD1);
        for (int i = 0; i < cols.Count; i++) Value(cols[i], values[i] is DBNull ? null : values[i]);
    }

    void Value(Col c, object v)
    {
        if (c.Type is Col.NVarChar or Col.NChar)
        {
            byte[] s = v == null ? null : Encoding.Unicode.GetBytes(Convert.ToString(v));
            if (c.Size != 0xFFFF) { U16(s?.Length ?? 0xFFFF); if (s != null) Raw(s); }
            else if (s == null) I64(-1);
            else { I64(s.Length); if (s.Length > 0) { I32(s.Length); Raw(s); } I32(0); }   // PLP: chunk, terminator
            return;
        }
        if (v == null) { B(0); return; }
        switch (c.Type)
        {
            case Col.IntN:
                long x = Convert.ToInt64(v);
                B(c.Size); for (int i = 0; i < c.Size; i++) B((int)(x >> (8 * i)));
                break;
            case Col.BitN: B(1); B(Convert.ToBoolean(v) ? 1 : 0); break;
            case Col.FltN:
                B(c.Size); Raw(c.Size == 4 ? BitConverter.GetBytes(Convert.ToSingle(v)) : BitConverter.GetBytes(Convert.ToDouble(v)));
                break;
            case Col.DecimalN:
                decimal d = Math.Round(Convert.ToDecimal(v), c.Scale);
                int[] bits = decimal.GetBits(d);
                var m = (uint)bits[0] | ((BigInteger)(uint)bits[1] << 32) | ((BigInteger)(uint)bits[2] << 64);
                m *= BigInteger.Pow(10, c.Scale - ((bits[3] >> 16) & 0xFF));
                byte[] mb = m.ToByteArray();
                B(17); B(d < 0 ? 0 : 1);
                for (int i = 0; i < 16; i++) B(i < mb.Length ? mb[i] : 0);
                break;
            case Col.DateTimeN:
                var t = (DateTime)v;
                B(8); I32((t.Date - new DateTime(1900, 1, 1)).Days);
                I32((int)Math.Min(25919999, Math.Round(t.TimeOfDay.Ticks * 300.0 / TimeSpan.TicksPerSecond)));
                break;
            case Col.DateN:
                int days = (((DateTime)v).Date - DateTime.MinValue).Days;
                B(3); B(days); B(days >> 8); B(days >> 16);
                break;
        }
    }
}

/// <summary>A parameter of an RPC call, ready for Npgsql: strings go as PostgreSQL 'unknown' so that the server
/// fits them to what they are compared with or stored in, as SQL Server converts varchar.</summary>
sealed class Param
{
    public string Name = "";
    public object Value;
    public NpgsqlDbType Type;
}

/// <summary>Reads a client message (LOGIN7, SQL batch, RPC).</summary>
sealed class TdsReader(byte[] d)
{
    public int Pos;
    public bool End => Pos >= d.Length;
    public byte Peek() => d[Pos];
    public byte B() => d[Pos++];
    public int U16() { int v = d[Pos] | (d[Pos + 1] << 8); Pos += 2; return v; }
    public int I32() { int v = BitConverter.ToInt32(d, Pos); Pos += 4; return v; }
    public long I64() { long v = BitConverter.ToInt64(d, Pos); Pos += 8; return v; }
    public byte[] Bytes(int n) { var b = d[Pos..(Pos + n)]; Pos += n; return b; }
    public string Unicode(int chars) => Encoding.Unicode.GetString(Bytes(chars * 2));

    /// <summary>Skips ALL_HEADERS (TDS 7.2+) in front of a batch or RPC.</summary>
    public void SkipHeaders() => Pos += BitConverter.ToInt32(d, 0);

    byte[] Plp()
    {
        if (I64() == -1) return null;
        var ms = new MemoryStream();
        for (int n = I32(); n != 0; n = I32()) ms.Write(Bytes(n));
        return ms.ToArray();
    }

    public Param Param()
    {
        var p = new Param { Name = Unicode(B()) };
        B();                                              // status (output parameters are not sent back)
        byte t = B();
        switch (t)
        {
            case Col.IntN:
            {
                int max = B(), len = B();
                p.Type = max == 8 ? NpgsqlDbType.Bigint : max == 4 ? NpgsqlDbType.Integer : NpgsqlDbType.Smallint;
                p.Value = len switch { 0 => null, 1 => (short)B(), 2 => (short)U16(), 4 => I32(), _ => I64() };
                break;
            }
            case Col.BitN:
                B(); p.Type = NpgsqlDbType.Smallint;      // bit columns are smallint in PostgreSQL
                p.Value = B() == 0 ? null : (short)B();
                break;
            case Col.FltN:
            {
                int max = B(), len = B();
                p.Type = max == 4 ? NpgsqlDbType.Real : NpgsqlDbType.Double;
                p.Value = len == 0 ? null : len == 4 ? BitConverter.ToSingle(Bytes(4)) : BitConverter.ToDouble(Bytes(8));
                break;
            }
            case Col.DecimalN: case 0x6C:
            {
                B(); B(); byte scale = B();
                int len = B();
                p.Type = NpgsqlDbType.Numeric;
                if (len == 0) break;
                bool positive = B() == 1;
                var m = new byte[16]; Bytes(len - 1).CopyTo(m, 0);
                p.Value = new decimal(BitConverter.ToInt32(m, 0), BitConverter.ToInt32(m, 4), BitConverter.ToInt32(m, 8), !positive, scale);
                break;
            }
            case Col.DateTimeN:
            {
                B(); int len = B();
                p.Type = NpgsqlDbType.Timestamp;
                var day0 = new DateTime(1900, 1, 1);
                // A datetime parameter is rounded to whole milliseconds. A 4-byte value is taken
                // as whole days and minutes.
                if (len == 8) { int days = I32(); uint ticks = (uint)I32(); p.Value = day0.AddDays(days).AddTicks((long)Math.Round(ticks * (double)TimeSpan.TicksPerSecond / 300 / TimeSpan.TicksPerMillisecond) * TimeSpan.TicksPerMillisecond); }
                else if (len == 4) { int days = U16(), minutes = U16(); p.Value = day0.AddDays(days).AddMinutes(minutes); }
                break;
            }
            case 0xA7: case 0xAF: case Col.NVarChar: case Col.NChar:
            {
                int max = U16(); Bytes(5);
                byte[] data;
                if (max == 0xFFFF) data = Plp();
                else { int len = U16(); data = len == 0xFFFF ? null : Bytes(len); }
                p.Type = NpgsqlDbType.Unknown;
                p.Value = data == null ? null : (t is Col.NVarChar or Col.NChar ? Encoding.Unicode : Tokens.VarcharEncoding).GetString(data);
                break;
            }
            case 0x23: case 0x63:                         // text, ntext
            {
                I32(); Bytes(5);
                int len = I32();
                p.Type = NpgsqlDbType.Unknown;
                p.Value = len == -1 ? null : (t == 0x63 ? Encoding.Unicode : Tokens.VarcharEncoding).GetString(Bytes(len));
                break;
            }
            default:
                // Parameters of other TDS types, such as varbinary or uniqueidentifier, fail with
                // an error here, although SQL Server accepts them.
                throw new TSqlException($"The stand-in does not take parameters of TDS type 0x{t:X2} ({p.Name}).");
        }
        return p;
    }
}
