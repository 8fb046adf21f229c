// Stand-in for Microsoft SQL Server (can't be had here): the TDS wire format the stand-in speaks
// (packets, PRELOGIN, LOGIN7, RPC and bulk-load requests in; result tokens out).
using System.Buffers.Binary;
using System.Net.Sockets;
using System.Text;

namespace SqlServerStub;

/// <summary>TDS packet types and token ids used here.</summary>
static class TdsConst
{
    /// <summary>
    /// Only these packet types are named here; the TDS protocol that SQL Server speaks defines
    /// further packet types, such as federated authentication tokens and SSPI.
    /// </summary>
    public const byte SqlBatch = 0x01, Rpc = 0x03, Reply = 0x04, Attention = 0x06, BulkLoad = 0x07,
        TransMgr = 0x0E, Login7 = 0x10, PreLogin = 0x12;
    public const byte ColMetadata = 0x81, Row = 0xD1, Done = 0xFD, DoneProc = 0xFE, DoneInProc = 0xFF,
        Error = 0xAA, Info = 0xAB, EnvChange = 0xE3, LoginAck = 0xAD, ReturnStatus = 0x79;
    // data types
    public const byte IntN = 0x26, BitN = 0x68, FltN = 0x6D, DecimalN = 0x6A, NumericN = 0x6C, MoneyN = 0x6E,
        DateTimeN = 0x6F, DateN = 0x28, TimeN = 0x29, DateTime2N = 0x2A, DateTimeOffsetN = 0x2B, Guid = 0x24,
        NVarChar = 0xE7, NChar = 0xEF, BigVarChar = 0xA7, BigChar = 0xAF, BigVarBinary = 0xA5, BigBinary = 0xAD,
        Text = 0x23, NText = 0x63, Image = 0x22, Xml = 0xF1,
        Int1 = 0x30, Bit = 0x32, Int2 = 0x34, Int4 = 0x38, Int8 = 0x7F, Flt4 = 0x3B, Flt8 = 0x3E, DateTime = 0x3D,
        DateTim4 = 0x3A, Money = 0x3C, Money4 = 0x7A;
    /// <summary>
    /// Every nvarchar column is sent with this one fixed collation, whereas SQL Server sends each
    /// column's own collation.
    /// </summary>
    public static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 }; // Latin1 CI_AS
}

/// <summary>Reads whole TDS messages (one or more packets up to end-of-message) from the socket.</summary>
sealed class TdsReader
{
    readonly Stream _s;
    public TdsReader(Stream s) => _s = s;

    public byte Type; public byte Status;

    /// <summary>Next message, or null when the client has closed.</summary>
    public byte[] ReadMessage()
    {
        var body = new MemoryStream();
        var hdr = new byte[8];
        while (true)
        {
            if (!ReadExact(hdr, 8)) return null;
            Type = hdr[0];
            if (body.Length == 0) Status = hdr[1];
            int len = BinaryPrimitives.ReadUInt16BigEndian(hdr.AsSpan(2));
            var data = new byte[len - 8];
            if (!ReadExact(data, data.Length)) return null;
            body.Write(data);
            if ((hdr[1] & 0x01) != 0) return body.ToArray();
        }
    }

    bool ReadExact(byte[] b, int n)
    {
        int o = 0;
        while (o < n)
        {
            int r = _s.Read(b, o, n - o);
            if (r <= 0) return false;
            o += r;
        }
        return true;
    }
}

/// <summary>Builds a reply message and sends it split into packets.</summary>
sealed class TdsWriter
{
    readonly Stream _s;
    public int PacketSize = 4096;
    MemoryStream _buf = new();
    public TdsWriter(Stream s) => _s = s;

    public long Position => _buf.Position;
    public void ClearMore(long donePos) { var b = _buf.GetBuffer(); b[donePos + 1] &= 0xFE; }
    public void Byte(byte b) => _buf.WriteByte(b);
    public void Bytes(ReadOnlySpan<byte> b) => _buf.Write(b);
    public void UShort(int v) { Span<byte> b = stackalloc byte[2]; BinaryPrimitives.WriteUInt16LittleEndian(b, (ushort)v); _buf.Write(b); }
    public void Int(int v) { Span<byte> b = stackalloc byte[4]; BinaryPrimitives.WriteInt32LittleEndian(b, v); _buf.Write(b); }
    public void Long(long v) { Span<byte> b = stackalloc byte[8]; BinaryPrimitives.WriteInt64LittleEndian(b, v); _buf.Write(b); }
    public void BVarChar(string s) { s ??= ""; Byte((byte)s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }
    public void UsVarChar(string s) { s ??= ""; UShort(s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }

    /// <summary>Sends what was written as one message of the given packet type.</summary>
    public void Flush(byte type = TdsConst.Reply)
    {
        var data = _buf.ToArray();
        _buf = new MemoryStream();
        int max = PacketSize - 8, off = 0;
        byte id = 1;
        do
        {
            int n = Math.Min(max, data.Length - off);
            var pk = new byte[n + 8];
            pk[0] = type;
            pk[1] = (byte)(off + n >= data.Length ? 1 : 0);
            BinaryPrimitives.WriteUInt16BigEndian(pk.AsSpan(2), (ushort)(n + 8));
            pk[6] = id++;
            Array.Copy(data, off, pk, 8, n);
            _s.Write(pk);
            off += n;
        } while (off < data.Length);
        _s.Flush();
    }

    // ---- tokens ----
    public void Done(byte token, int status, int curCmd, long rows)
    {
        Byte(token); UShort(status); UShort(curCmd); Long(rows);
    }

    public void Message(bool error, int number, byte state, byte cls, string msg, string server, int line)
    {
        var body = new TdsWriter(null);
        // The procedure name is always sent empty, whereas SQL Server fills it in when the message
        // comes from inside a stored procedure.
        body.Int(number); body.Byte(state); body.Byte(cls); body.UsVarChar(msg); body.BVarChar(server); body.BVarChar(""); body.Int(line);
        var b = body._buf.ToArray();
        Byte(error ? TdsConst.Error : TdsConst.Info); UShort(b.Length); Bytes(b);
    }

    public void EnvChange(byte type, string newValue, string oldValue)
    {
        var body = new TdsWriter(null);
        body.Byte(type); body.BVarChar(newValue); body.BVarChar(oldValue);
        var b = body._buf.ToArray();
        Byte(TdsConst.EnvChange); UShort(b.Length); Bytes(b);
    }

    public void EnvChangeBytes(byte type, byte[] newValue, byte[] oldValue)
    {
        Byte(TdsConst.EnvChange); UShort(3 + newValue.Length + oldValue.Length);
        Byte(type); Byte((byte)newValue.Length); Bytes(newValue); Byte((byte)oldValue.Length); Bytes(oldValue);
    }

    public void LoginAck(uint tdsVersion)
    {
        var body = new TdsWriter(null);
        body.Byte(1);
        Span<byte> v = stackalloc byte[4]; BinaryPrimitives.WriteUInt32BigEndian(v, tdsVersion); body.Bytes(v);
        body.BVarChar("Microsoft SQL Server");
        // The reply always reports version 10.50.1600, whatever server is behind it; SQL Server
        // reports its own build here.
        body.Byte(10); body.Byte(50); body.Byte(0x06); body.Byte(0x40); // 10.50.1600
        var b = body._buf.ToArray();
        Byte(TdsConst.LoginAck); UShort(b.Length); Bytes(b);
    }

    public void ColMetadata(IReadOnlyList<Column> cols)
    {
        Byte(TdsConst.ColMetadata); UShort(cols.Count);
        foreach (var c in cols)
        {
            // UserType is always 0, and every column is flagged nullable and updatable below,
            // whereas SQL Server sends each column's real user type, nullability and updatability.
            Int(0);
            int flags = 0x01 | 0x08; // nullable, read/write
            if (c.Identity) flags |= 0x10;
            UShort(flags);
            TypeInfo(c);
            BVarChar(c.Name);
        }
    }

    void TypeInfo(Column c)
    {
        Byte(c.Type);
        switch (c.Type)
        {
            case TdsConst.IntN: case TdsConst.BitN: case TdsConst.FltN: case TdsConst.MoneyN: case TdsConst.DateTimeN: case TdsConst.Guid:
                Byte((byte)c.Length); break;
            case TdsConst.DecimalN: case TdsConst.NumericN:
                Byte(17); Byte((byte)c.Precision); Byte((byte)c.Scale); break;
            case TdsConst.DateN: break;
            case TdsConst.NVarChar:
                UShort(c.Length < 0 ? 0xFFFF : c.Length * 2); Bytes(TdsConst.Collation); break;
            case TdsConst.BigVarBinary:
                // Any type not handled in this switch gets only its type byte; SQL Server also
                // sends its length, scale or collation as TDS requires.
                UShort(c.Length < 0 ? 0xFFFF : c.Length); break;
        }
    }

    public static byte DecLen(int p) => (byte)(p <= 9 ? 5 : p <= 19 ? 9 : p <= 28 ? 13 : 17);

    public void Row(IReadOnlyList<Column> cols, object[] row)
    {
        Byte(TdsConst.Row);
        for (int i = 0; i < cols.Count; i++) Value(cols[i], row[i]);
    }

    void Value(Column c, object v)
    {
        bool nul = v == null || v is DBNull;
        switch (c.Type)
        {
            case TdsConst.IntN:
                if (nul) { Byte(0); break; }
                Byte((byte)c.Length);
                long l = Convert.ToInt64(v);
                if (c.Length == 1) Byte((byte)l); else if (c.Length == 2) UShort((int)l); else if (c.Length == 4) Int((int)l); else Long(l);
                break;
            case TdsConst.BitN:
                if (nul) { Byte(0); break; }
                Byte(1); Byte(Convert.ToBoolean(v) ? (byte)1 : (byte)0); break;
            case TdsConst.FltN:
                if (nul) { Byte(0); break; }
                Byte((byte)c.Length);
                if (c.Length == 4) Int(BitConverter.SingleToInt32Bits(Convert.ToSingle(v))); else Long(BitConverter.DoubleToInt64Bits(Convert.ToDouble(v)));
                break;
            case TdsConst.MoneyN:
                if (nul) { Byte(0); break; }
                Byte(8);
                long m = (long)decimal.Round(Convert.ToDecimal(v) * 10000m);
                Int((int)(m >> 32)); Int((int)(m & 0xFFFFFFFF));
                break;
            case TdsConst.DecimalN: case TdsConst.NumericN:
                if (nul) { Byte(0); break; }
                {
                    decimal d = decimal.Round(Convert.ToDecimal(v), c.Scale);
                    var bits = decimal.GetBits(d);
                    int curScale = (bits[3] >> 16) & 0xFF;
                    var mag = new System.Numerics.BigInteger(new decimal(bits[0], bits[1], bits[2], false, 0));
                    mag *= System.Numerics.BigInteger.Pow(10, c.Scale - curScale);
                    byte len = DecLen(c.Precision);
                    Byte(len); Byte(d < 0 ? (byte)0 : (byte)1);
                    var mb = mag.ToByteArray(isUnsigned: true, isBigEndian: false);
                    var outb = new byte[len - 1];
                    Array.Copy(mb, outb, Math.Min(mb.Length, outb.Length));
                    Bytes(outb);
                }
                break;
            case TdsConst.DateTimeN:
                if (nul) { Byte(0); break; }
                {
                    var dt = v is DateOnly dd ? dd.ToDateTime(TimeOnly.MinValue) : Convert.ToDateTime(v);
                    var basis = new System.DateTime(1900, 1, 1);
                    int days = (int)Math.Floor((dt - basis).TotalDays);
                    var tod = dt - basis.AddDays(days);
                    long ticks = (long)Math.Round(tod.Ticks * 300.0 / TimeSpan.TicksPerSecond);
                    if (ticks >= 300L * 86400) { days++; ticks = 0; }
                    Byte(8); Int(days); Int((int)ticks);
                }
                break;
            case TdsConst.DateN:
                if (nul) { Byte(0); break; }
                {
                    var dt = v is DateOnly dd ? dd.ToDateTime(TimeOnly.MinValue) : Convert.ToDateTime(v);
                    int days = (int)(dt.Date - System.DateTime.MinValue).TotalDays;
                    Byte(3); Byte((byte)days); Byte((byte)(days >> 8)); Byte((byte)(days >> 16));
                }
                break;
            case TdsConst.Guid:
                if (nul) { Byte(0); break; }
                Byte(16); Bytes(((Guid)v).ToByteArray()); break;
            case TdsConst.NVarChar:
                {
                    if (c.Length < 0) { Plp(nul ? null : Encoding.Unicode.GetBytes(TextOf(v))); break; }
                    if (nul) { UShort(0xFFFF); break; }
                    var b = Encoding.Unicode.GetBytes(TextOf(v));
                    UShort(b.Length); Bytes(b);
                }
                break;
            case TdsConst.BigVarBinary:
                {
                    if (c.Length < 0) { Plp(nul ? null : (byte[])v); break; }
                    if (nul) { UShort(0xFFFF); break; }
                    var b = (byte[])v; UShort(b.Length); Bytes(b);
                }
                break;
            // Result values can only be sent for the types handled above, so any other column type
            // ends the reply with an exception, while SQL Server can return every type it
            // supports.
            default: throw new InvalidOperationException("type " + c.Type);
        }
    }

    void Plp(byte[] b)
    {
        if (b == null) { Long(-1); return; }
        Long(b.Length);
        if (b.Length > 0) { Int(b.Length); Bytes(b); }
        Int(0);
    }

    public static string TextOf(object v) => v switch
    {
        string s => s,
        bool b => b ? "1" : "0",
        System.DateTime d => d.ToString("yyyy-MM-dd HH:mm:ss.fff", System.Globalization.CultureInfo.InvariantCulture),
        IFormattable f => f.ToString(null, System.Globalization.CultureInfo.InvariantCulture),
        _ => v.ToString()
    };
}

/// <summary>A result column as sent in COLMETADATA.</summary>
sealed class Column
{
    public string Name;
    public byte Type;
    public int Length;      // bytes for fixed types, characters for nvarchar, -1 = max
    public int Precision, Scale;
    public bool Identity;
}

/// <summary>Cursor over a request body.</summary>
sealed class TdsParse
{
    readonly byte[] _b; public int Pos;
    public TdsParse(byte[] b, int pos = 0) { _b = b; Pos = pos; }
    public bool End => Pos >= _b.Length;
    public byte Byte() => _b[Pos++];
    public int UShort() { int v = BinaryPrimitives.ReadUInt16LittleEndian(_b.AsSpan(Pos)); Pos += 2; return v; }
    public int Int() { int v = BinaryPrimitives.ReadInt32LittleEndian(_b.AsSpan(Pos)); Pos += 4; return v; }
    public long Long() { long v = BinaryPrimitives.ReadInt64LittleEndian(_b.AsSpan(Pos)); Pos += 8; return v; }
    public byte[] Bytes(int n) { var r = _b.AsSpan(Pos, n).ToArray(); Pos += n; return r; }
    public string Unicode(int chars) { var s = Encoding.Unicode.GetString(_b, Pos, chars * 2); Pos += chars * 2; return s; }
    public string BVarChar() => Unicode(Byte());
    public string UsVarChar() => Unicode(UShort());

    /// <summary>Skips ALL_HEADERS and returns the transaction descriptor if one is there.</summary>
    public void SkipAllHeaders()
    {
        int total = BinaryPrimitives.ReadInt32LittleEndian(_b.AsSpan(Pos));
        Pos += total;
    }

    /// <summary>Reads TYPE_INFO, as in RPC parameters and bulk-load COLMETADATA.</summary>
    public ParamType TypeInfo()
    {
        var t = new ParamType { Type = Byte() };
        switch (t.Type)
        {
            case TdsConst.IntN: case TdsConst.BitN: case TdsConst.FltN: case TdsConst.MoneyN: case TdsConst.DateTimeN: case TdsConst.Guid:
                t.Length = Byte(); break;
            case TdsConst.DecimalN: case TdsConst.NumericN:
                t.Length = Byte(); t.Precision = Byte(); t.Scale = Byte(); break;
            case TdsConst.DateN: break;
            case TdsConst.TimeN: case TdsConst.DateTime2N: case TdsConst.DateTimeOffsetN:
                t.Scale = Byte(); break;
            case TdsConst.NVarChar: case TdsConst.NChar: case TdsConst.BigVarChar: case TdsConst.BigChar:
                t.Length = UShort(); Bytes(5); break;
            case TdsConst.BigVarBinary: case TdsConst.BigBinary:
                t.Length = UShort(); break;
            case TdsConst.Text: case TdsConst.NText:
                t.Length = Int(); Bytes(5); break;
            case TdsConst.Image:
                t.Length = Int(); break;
            case TdsConst.Xml:
                if (Byte() != 0) { BVarChar(); BVarChar(); UsVarChar(); }
                t.Length = 0xFFFF; break;
            case TdsConst.Int1: t.Length = 1; break;
            case TdsConst.Bit: t.Length = 1; break;
            case TdsConst.Int2: t.Length = 2; break;
            case TdsConst.Int4: t.Length = 4; break;
            case TdsConst.Int8: t.Length = 8; break;
            case TdsConst.Flt4: t.Length = 4; break;
            case TdsConst.Flt8: t.Length = 8; break;
            case TdsConst.DateTime: t.Length = 8; break;
            case TdsConst.DateTim4: t.Length = 4; break;
            case TdsConst.Money: t.Length = 8; break;
            case TdsConst.Money4: t.Length = 4; break;
            default: throw new NotSupportedException($"TDS type 0x{t.Type:X2}");
        }
        return t;
    }

    /// <summary>Reads one value of the given type; DBNull for NULL.</summary>
    public object Value(ParamType t)
    {
        switch (t.Type)
        {
            case TdsConst.Int1: return (int)Byte();
            case TdsConst.Bit: return Byte() != 0;
            case TdsConst.Int2: return (int)(short)UShort();
            case TdsConst.Int4: return Int();
            case TdsConst.Int8: return Long();
            case TdsConst.Flt4: return (double)BitConverter.Int32BitsToSingle(Int());
            case TdsConst.Flt8: return BitConverter.Int64BitsToDouble(Long());
            case TdsConst.DateTime: return ReadDateTime(8);
            case TdsConst.DateTim4: return ReadDateTime(4);
            case TdsConst.Money: { long hi = (uint)Int(); long lo = (uint)Int(); return ((hi << 32) | lo) / 10000m; }
            case TdsConst.Money4: return Int() / 10000m;
        }
        switch (t.Type)
        {
            case TdsConst.IntN:
                {
                    int n = Byte();
                    return n switch { 0 => DBNull.Value, 1 => (object)(int)Byte(), 2 => (int)(short)UShort(), 4 => Int(), _ => Long() };
                }
            case TdsConst.BitN: { int n = Byte(); return n == 0 ? DBNull.Value : Byte() != 0; }
            case TdsConst.FltN:
                {
                    int n = Byte();
                    return n == 0 ? DBNull.Value : n == 4 ? (double)BitConverter.Int32BitsToSingle(Int()) : BitConverter.Int64BitsToDouble(Long());
                }
            case TdsConst.MoneyN:
                {
                    int n = Byte();
                    if (n == 0) return DBNull.Value;
                    if (n == 4) return Int() / 10000m;
                    long hi = (uint)Int(); long lo = (uint)Int(); return ((hi << 32) | lo) / 10000m;
                }
            case TdsConst.DateTimeN: { int n = Byte(); return n == 0 ? DBNull.Value : ReadDateTime(n); }
            case TdsConst.DecimalN: case TdsConst.NumericN:
                {
                    int n = Byte();
                    if (n == 0) return DBNull.Value;
                    bool pos = Byte() == 1;
                    var mag = new System.Numerics.BigInteger(Bytes(n - 1), isUnsigned: true, isBigEndian: false);
                    decimal d = (decimal)mag / (decimal)Math.Pow(10, t.Scale);
                    return pos ? d : -d;
                }
            case TdsConst.Guid: { int n = Byte(); return n == 0 ? DBNull.Value : new Guid(Bytes(16)); }
            case TdsConst.DateN: { int n = Byte(); return n == 0 ? DBNull.Value : ReadDate(); }
            case TdsConst.TimeN: { int n = Byte(); return n == 0 ? DBNull.Value : ReadTime(n, t.Scale); }
            case TdsConst.DateTime2N:
                {
                    int n = Byte();
                    if (n == 0) return DBNull.Value;
                    var tm = ReadTime(n - 3, t.Scale);
                    return ReadDate() + tm;
                }
            case TdsConst.DateTimeOffsetN:
                {
                    int n = Byte();
                    if (n == 0) return DBNull.Value;
                    var tm = ReadTime(n - 5, t.Scale);
                    var d = ReadDate() + tm; int off = (short)UShort();
                    return d.AddMinutes(off);
                }
            case TdsConst.NVarChar: case TdsConst.NChar:
                {
                    if (t.Length == 0xFFFF) { var b = Plp(); return b == null ? DBNull.Value : Encoding.Unicode.GetString(b); }
                    int n = UShort(); if (n == 0xFFFF) return DBNull.Value;
                    return Unicode(n / 2);
                }
            case TdsConst.BigVarChar: case TdsConst.BigChar:
                {
                    byte[] b;
                    if (t.Length == 0xFFFF) b = Plp();
                    else { int n = UShort(); b = n == 0xFFFF ? null : Bytes(n); }
                    return b == null ? DBNull.Value : Encoding.Latin1.GetString(b);
                }
            case TdsConst.BigVarBinary: case TdsConst.BigBinary:
                {
                    if (t.Length == 0xFFFF) { var b = Plp(); return b == null ? DBNull.Value : b; }
                    int n = UShort(); return n == 0xFFFF ? DBNull.Value : Bytes(n);
                }
            case TdsConst.Xml: { var b = Plp(); return b == null ? DBNull.Value : Encoding.Unicode.GetString(b); }
            case TdsConst.Text: case TdsConst.NText: case TdsConst.Image:
                {
                    int ptr = Byte();
                    if (ptr == 0) return DBNull.Value;
                    Bytes(ptr); Bytes(8);
                    int n = Int(); var b = Bytes(n);
                    return t.Type == TdsConst.NText ? Encoding.Unicode.GetString(b) : t.Type == TdsConst.Text ? Encoding.Latin1.GetString(b) : b;
                }
        }
        throw new NotSupportedException($"TDS type 0x{t.Type:X2}");
    }

    object ReadDateTime(int n)
    {
        var basis = new System.DateTime(1900, 1, 1);
        if (n == 4) { int d4 = UShort(); int m = UShort(); return basis.AddDays(d4).AddMinutes(m); }
        int days = Int(); uint ticks = (uint)Int();
        return basis.AddDays(days).AddTicks((long)Math.Round(ticks * (double)TimeSpan.TicksPerSecond / 300));
    }

    System.DateTime ReadDate()
    {
        int d = Byte() | Byte() << 8 | Byte() << 16;
        return System.DateTime.MinValue.AddDays(d);
    }

    TimeSpan ReadTime(int n, int scale)
    {
        long v = 0;
        for (int i = 0; i < n; i++) v |= (long)Byte() << (8 * i);
        for (int i = scale; i < 7; i++) v *= 10;
        return new TimeSpan(v);
    }

    byte[] Plp()
    {
        long total = Long();
        if (total == -1) return null;
        var ms = new MemoryStream();
        while (true)
        {
            int n = Int();
            if (n == 0) break;
            ms.Write(_b, Pos, n); Pos += n;
        }
        return ms.ToArray();
    }
}

sealed class ParamType
{
    public byte Type; public int Length; public int Precision, Scale;
    public bool IsBinary => Type is TdsConst.BigVarBinary or TdsConst.BigBinary or TdsConst.Image;
}
