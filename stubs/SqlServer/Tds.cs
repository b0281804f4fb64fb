// Stand-in for Microsoft SQL Server (part of stubs/SqlServer): the TDS wire format, as far as
// System.Data.SqlClient uses it (packets, pre-login, login7, SQL batch, RPC, transaction manager,
// COLMETADATA/ROW/DONE/ERROR/ENVCHANGE tokens).
using System.Buffers.Binary;
using System.Text;

namespace SqlServerStandIn;

public sealed class TdsMessage
{
    public byte Type;
    public byte Status;
    public byte[] Data = Array.Empty<byte>();
}

public static class TdsWire
{
    public const byte SqlBatch = 1, PreLogin = 0x12, Login7 = 0x10, Rpc = 3, Attention = 6, TransMgr = 0x0E, Reply = 4;

    public static async Task<TdsMessage> ReadMessage(Stream s)
    {
        var msg = new TdsMessage();
        var body = new MemoryStream();
        var header = new byte[8];
        while (true)
        {
            if (!await ReadExact(s, header, 8)) return null;
            msg.Type = header[0];
            if (body.Length == 0) msg.Status = header[1];
            int len = BinaryPrimitives.ReadUInt16BigEndian(header.AsSpan(2));
            var buf = new byte[len - 8];
            if (!await ReadExact(s, buf, buf.Length)) return null;
            body.Write(buf);
            if ((header[1] & 1) == 1) break;
        }
        msg.Data = body.ToArray();
        return msg;
    }

    static async Task<bool> ReadExact(Stream s, byte[] b, int n)
    {
        int got = 0;
        while (got < n)
        {
            int r = await s.ReadAsync(b.AsMemory(got, n - got));
            if (r <= 0) return false;
            got += r;
        }
        return true;
    }

    public static async Task WriteMessage(Stream s, byte type, byte[] data, int packetSize)
    {
        int max = packetSize - 8, off = 0;
        byte id = 1;
        do
        {
            int n = Math.Min(max, data.Length - off);
            var p = new byte[n + 8];
            p[0] = type;
            p[1] = (byte)(off + n >= data.Length ? 1 : 0);
            BinaryPrimitives.WriteUInt16BigEndian(p.AsSpan(2), (ushort)(n + 8));
            // The SPID bytes and the window byte of each packet header stay zero, whereas SQL
            // Server puts the session's SPID in the headers it sends.
            p[6] = id++;
            Buffer.BlockCopy(data, off, p, 8, n);
            await s.WriteAsync(p);
            off += n;
        } while (off < data.Length);
        await s.FlushAsync();
    }
}

/// <summary>Builds a token stream for one reply.</summary>
public sealed class TdsWriter
{
    readonly MemoryStream ms = new();
    public static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };
    public byte[] ToArray() => ms.ToArray();
    public long Length => ms.Length;
    public void Byte(byte b) => ms.WriteByte(b);
    public void Bytes(byte[] b) => ms.Write(b, 0, b.Length);
    public void UShort(int v) { Span<byte> b = stackalloc byte[2]; BinaryPrimitives.WriteUInt16LittleEndian(b, (ushort)v); ms.Write(b); }
    public void Int(int v) { Span<byte> b = stackalloc byte[4]; BinaryPrimitives.WriteInt32LittleEndian(b, v); ms.Write(b); }
    public void UInt(uint v) { Span<byte> b = stackalloc byte[4]; BinaryPrimitives.WriteUInt32LittleEndian(b, v); ms.Write(b); }
    public void Long(long v) { Span<byte> b = stackalloc byte[8]; BinaryPrimitives.WriteInt64LittleEndian(b, v); ms.Write(b); }
    public void BVarChar(string s) { s ??= ""; Byte((byte)s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }
    public void UsVarChar(string s) { s ??= ""; UShort(s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }

    public void EnvChange(byte type, string newValue, string oldValue)
    {
        var nv = Encoding.Unicode.GetBytes(newValue); var ov = Encoding.Unicode.GetBytes(oldValue);
        Byte(0xE3); UShort(3 + nv.Length + ov.Length);
        Byte(type); Byte((byte)newValue.Length); Bytes(nv); Byte((byte)oldValue.Length); Bytes(ov);
    }

    public void EnvChangeBytes(byte type, byte[] newValue, byte[] oldValue)
    {
        Byte(0xE3); UShort(3 + newValue.Length + oldValue.Length);
        Byte(type); Byte((byte)newValue.Length); Bytes(newValue); Byte((byte)oldValue.Length); Bytes(oldValue);
    }

    public void LoginAck()
    {
        const string prog = "Microsoft SQL Server";
        Byte(0xAD); UShort(1 + 4 + 1 + prog.Length * 2 + 4);
        // The TDS version and server version are fixed bytes, sent whatever version the client's
        // login asked for, unlike SQL Server, which negotiates the TDS version with the client.
        Byte(1); Bytes(new byte[] { 0x74, 0x00, 0x00, 0x04 }); BVarChar(prog); Bytes(new byte[] { 15, 0, 0x07, 0xD0 });
    }

    public void Info(int number, string message, byte token = 0xAB, byte cls = 0)
    {
        message ??= "";
        if (message.Length > 4000) message = message.Substring(0, 4000);
        const string server = "STANDIN";
        // The server name is always the constant above, the procedure name is empty, and state and
        // line number are always 1, and messages longer than 4000 characters are cut short; SQL
        // Server sends its own name and the real state and line.
        Byte(token); UShort(4 + 1 + 1 + 2 + message.Length * 2 + 1 + server.Length * 2 + 1 + 4);
        Int(number); Byte(1); Byte(cls); UsVarChar(message); BVarChar(server); BVarChar(""); Int(1);
    }

    /// <summary>
    /// Every error is reported with severity class 16, while SQL Server sends each error's own
    /// severity.
    /// </summary>
    public void Error(int number, string message) => Info(number, message, 0xAA, 16);

    public const ushort DoneMore = 1, DoneError = 2, DoneCount = 0x10, DoneAttn = 0x20;
    public void Done(byte token, ushort status, ushort curCmd, long rows)
    {
        Byte(token); UShort(status); UShort(curCmd); Long(rows);
    }

    public void ReturnStatus(int v) { Byte(0x79); Int(v); }
}

/// <summary>Reads the request bodies.</summary>
public sealed class TdsReader
{
    // varchar values come in the collation's code page (1252)
    static readonly Encoding Ansi = GetAnsi();
    static Encoding GetAnsi() { Encoding.RegisterProvider(CodePagesEncodingProvider.Instance); return Encoding.GetEncoding(1252); }
    readonly byte[] d; public int Pos;
    public TdsReader(byte[] data, int pos = 0) { d = data; Pos = pos; }
    public bool Eof => Pos >= d.Length;
    public byte Byte() => d[Pos++];
    public ushort UShort() { var v = BinaryPrimitives.ReadUInt16LittleEndian(d.AsSpan(Pos)); Pos += 2; return v; }
    public int Int() { var v = BinaryPrimitives.ReadInt32LittleEndian(d.AsSpan(Pos)); Pos += 4; return v; }
    public uint UInt() { var v = BinaryPrimitives.ReadUInt32LittleEndian(d.AsSpan(Pos)); Pos += 4; return v; }
    public long Long() { var v = BinaryPrimitives.ReadInt64LittleEndian(d.AsSpan(Pos)); Pos += 8; return v; }
    public ulong ULong() { var v = BinaryPrimitives.ReadUInt64LittleEndian(d.AsSpan(Pos)); Pos += 8; return v; }
    public byte[] Bytes(int n) { var b = d.AsSpan(Pos, n).ToArray(); Pos += n; return b; }
    public string Unicode(int chars) { var s = Encoding.Unicode.GetString(d, Pos, chars * 2); Pos += chars * 2; return s; }
    public string BVarChar() => Unicode(Byte());
    public string UsVarChar() => Unicode(UShort());

    public void SkipAllHeaders()
    {
        int total = BinaryPrimitives.ReadInt32LittleEndian(d.AsSpan(Pos));
        Pos += total;
    }

    public long TransactionDescriptor()
    {
        int start = Pos, total = BinaryPrimitives.ReadInt32LittleEndian(d.AsSpan(Pos));
        int p = Pos + 4;
        long desc = 0;
        while (p < start + total)
        {
            int hl = BinaryPrimitives.ReadInt32LittleEndian(d.AsSpan(p));
            int ht = BinaryPrimitives.ReadUInt16LittleEndian(d.AsSpan(p + 4));
            if (ht == 2) desc = BinaryPrimitives.ReadInt64LittleEndian(d.AsSpan(p + 6));
            p += hl;
        }
        return desc;
    }

    public string RestAsUnicode() { var s = Encoding.Unicode.GetString(d, Pos, d.Length - Pos); Pos = d.Length; return s; }

    byte[] Plp()
    {
        ulong total = ULong();
        if (total == ulong.MaxValue) return null;
        var ms = new MemoryStream();
        while (true)
        {
            int n = Int();
            if (n == 0) break;
            ms.Write(d, Pos, n); Pos += n;
        }
        return ms.ToArray();
    }

    /// <summary>Reads one RPC parameter: TYPE_INFO then value; returns a .NET value (DBNull for NULL) and a kind.</summary>
    public (object value, ParamKind kind) TypedValue()
    {
        byte t = Byte();
        switch (t)
        {
            case 0x30: return (Byte(), ParamKind.Int);
            case 0x34: return ((short)UShort(), ParamKind.Int);
            case 0x38: return (Int(), ParamKind.Int);
            case 0x7F: return (Long(), ParamKind.BigInt);
            case 0x32: return (Byte() != 0, ParamKind.Bit);
            case 0x3E: return (BitConverter.Int64BitsToDouble(Long()), ParamKind.Float);
            case 0x3B: return ((double)BitConverter.Int32BitsToSingle(Int()), ParamKind.Float);
            case 0x3D: { int days = Int(); uint ticks = UInt(); return (DateTimeOf(days, ticks), ParamKind.DateTime); }
            case 0x26: // INTN
                {
                    Byte(); int n = Byte();
                    return n switch { 0 => (DBNull.Value, ParamKind.Int), 1 => (Byte(), ParamKind.Int), 2 => ((short)UShort(), ParamKind.Int), 4 => (Int(), ParamKind.Int), _ => (Long(), ParamKind.BigInt) };
                }
            case 0x68: { Byte(); int n = Byte(); return (n == 0 ? DBNull.Value : Byte() != 0, ParamKind.Bit); }
            case 0x6D: { Byte(); int n = Byte(); return n switch { 0 => (DBNull.Value, ParamKind.Float), 4 => ((double)BitConverter.Int32BitsToSingle(Int()), ParamKind.Float), _ => (BitConverter.Int64BitsToDouble(Long()), ParamKind.Float) }; }
            case 0x6E: // MONEYN
                {
                    Byte(); int n = Byte();
                    if (n == 0) return (DBNull.Value, ParamKind.Decimal);
                    long v = n == 4 ? Int() : ((long)Int() << 32) | UInt();
                    return (v / 10000m, ParamKind.Decimal);
                }
            case 0x6F: // DATETIMN
                {
                    Byte(); int n = Byte();
                    if (n == 0) return (DBNull.Value, ParamKind.DateTime);
                    if (n == 4) { int days = UShort(); int mins = UShort(); return (new DateTime(1900, 1, 1).AddDays(days).AddMinutes(mins), ParamKind.DateTime); }
                    int dd = Int(); uint tt = UInt(); return (DateTimeOf(dd, tt), ParamKind.DateTime);
                }
            case 0x6A: case 0x6C: // DECIMALN / NUMERICN
                {
                    Byte(); Byte(); int scale = Byte(); int n = Byte();
                    if (n == 0) return (DBNull.Value, ParamKind.Decimal);
                    int sign = Byte();
                    var mag = Bytes(n - 1);
                    var big = new System.Numerics.BigInteger(mag, isUnsigned: true, isBigEndian: false);
                    decimal v = (decimal)big;
                    for (int i = 0; i < scale; i++) v /= 10m;
                    return (sign == 1 ? v : -v, ParamKind.Decimal);
                }
            case 0x28: // DATEN
                {
                    int n = Byte();
                    if (n == 0) return (DBNull.Value, ParamKind.Date);
                    var b = Bytes(3); int days = b[0] | b[1] << 8 | b[2] << 16;
                    return (new DateTime(1, 1, 1).AddDays(days), ParamKind.Date);
                }
            case 0x29: case 0x2A: case 0x2B: // TIMEN, DATETIME2N, DATETIMEOFFSETN
                {
                    int scale = Byte(); int n = Byte();
                    if (n == 0) return (DBNull.Value, ParamKind.DateTime);
                    int tl = scale <= 2 ? 3 : scale <= 4 ? 4 : 5;
                    var tb = Bytes(tl); long tv = 0;
                    for (int i = tl - 1; i >= 0; i--) tv = tv << 8 | tb[i];
                    for (int i = scale; i < 7; i++) tv *= 10;
                    if (t == 0x29) return (new TimeSpan(tv).ToString(), ParamKind.String);
                    var db = Bytes(3); int days = db[0] | db[1] << 8 | db[2] << 16;
                    var dt = new DateTime(1, 1, 1).AddDays(days).AddTicks(tv);
                    if (t == 0x2B) { short off = (short)UShort(); dt = dt.AddMinutes(off); }
                    return (dt, ParamKind.DateTime);
                }
            case 0x24: { Byte(); int n = Byte(); return (n == 0 ? DBNull.Value : new Guid(Bytes(16)).ToString(), ParamKind.String); }
            case 0xE7: case 0xEF: case 0xA7: case 0xAF: // NVARCHAR NCHAR VARCHAR CHAR
                {
                    // The five collation bytes are skipped, so CHAR and VARCHAR values are always
                    // decoded with code page 1252, unlike SQL Server, which uses the code page of
                    // the collation that is sent.
                    int max = UShort(); Bytes(5);
                    bool wide = t == 0xE7 || t == 0xEF;
                    byte[] raw;
                    if (max == 0xFFFF) raw = Plp();
                    else { int n = UShort(); raw = n == 0xFFFF ? null : Bytes(n); }
                    if (raw == null) return (DBNull.Value, ParamKind.String);
                    return (wide ? Encoding.Unicode.GetString(raw) : Ansi.GetString(raw), ParamKind.String);
                }
            case 0xA5: case 0xAD: // BIGVARBINARY BIGBINARY
                {
                    int max = UShort();
                    byte[] raw;
                    if (max == 0xFFFF) raw = Plp();
                    else { int n = UShort(); raw = n == 0xFFFF ? null : Bytes(n); }
                    return (raw == null ? DBNull.Value : raw, ParamKind.Binary);
                }
            case 0x63: case 0x23: // NTEXT TEXT
                {
                    Int(); Bytes(5);
                    int n = Int();
                    if (n == -1) return (DBNull.Value, ParamKind.String);
                    var raw = Bytes(n);
                    return (t == 0x63 ? Encoding.Unicode.GetString(raw) : Ansi.GetString(raw), ParamKind.String);
                }
            case 0x22: // IMAGE
                {
                    Int(); int n = Int();
                    return (n == -1 ? DBNull.Value : Bytes(n), ParamKind.Binary);
                }
            case 0xF1: // XML
                {
                    byte schema = Byte(); if (schema != 0) { BVarChar(); BVarChar(); UsVarChar(); }
                    var raw = Plp();
                    return (raw == null ? DBNull.Value : Encoding.Unicode.GetString(raw), ParamKind.String);
                }
            default:
                // Parameter types not handled above, such as sql_variant or table-valued
                // parameters, throw here, whereas SQL Server accepts them.
                throw new NotSupportedException($"parameter type 0x{t:X2}");
        }
    }

    static DateTime DateTimeOf(int days, uint ticks) =>
        new DateTime(1900, 1, 1).AddDays(days).AddTicks((long)Math.Round(ticks * (10000000.0 / 300)));
}

public enum ParamKind { String, Int, BigInt, Bit, Float, Decimal, DateTime, Date, Binary }
