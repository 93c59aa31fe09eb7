// Stands for SQL Server's wire protocol, TDS 7.4, as far as System.Data.SqlClient uses it: reading requests,
// writing reply packets and tokens, and the data types of columns and parameters.
using System.Buffers.Binary;
using System.Globalization;
using System.Numerics;
using System.Text;

namespace SqlServerStandIn;

/// <summary>A TDS data type: its type byte, its maximum length (0xFFFF = max), and precision/scale of decimals.</summary>
record TdsType(byte Id, int Len, byte Prec = 0, byte Scale = 0)
{
    public const byte Guid = 0x24, IntN = 0x26, BitN = 0x68, DecimalN = 0x6A, NumericN = 0x6C, FltN = 0x6D, DateTimeN = 0x6F,
        Image = 0x22, Text = 0x23, NText = 0x63, BigVarBin = 0xA5, BigVarChar = 0xA7, BigBinary = 0xAD, BigChar = 0xAF,
        NVarChar = 0xE7, NChar = 0xEF;
    static readonly DateTime Epoch = new(1900, 1, 1);
    public static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 }; // SQL_Latin1_General_CP1_CI_AS

    bool IsShortLen => Id >= BigVarBin;
    bool IsLongLen => Id is Image or Text or NText;
    bool IsChar => Id is BigVarChar or BigChar or NVarChar or NChar or Text or NText;
    bool IsPlp => IsShortLen && Len == 0xFFFF;

    public static TdsType Read(TdsReader r)
    {
        byte id = r.U8(); // SqlClient sends parameters in the nullable types only
        if (id is Guid or IntN or BitN or FltN or DateTimeN) return new(id, r.U8());
        if (id is DecimalN or NumericN) return new(id, r.U8(), r.U8(), r.U8());
        // Any other type id, such as money, date, datetime2 or xml, throws NotSupportedException
        // here, while SQL Server accepts these types as parameters.
        var t = id >= BigVarBin ? new TdsType(id, r.U16()) : id is Image or Text or NText ? new TdsType(id, r.I32())
            : throw new NotSupportedException($"TDS type 0x{id:X2} is not supported");
        if (t.IsChar) r.Bytes(5);
        return t;
    }

    public object ReadValue(TdsReader r)
    {
        byte[] d;
        if (IsPlp) d = r.Plp();
        else
        {
            int n = IsLongLen ? r.I32() : IsShortLen ? r.U16() : r.U8();
            if (IsLongLen ? n == -1 : IsShortLen ? n == 0xFFFF : n == 0) return null;
            d = r.Bytes(n);
        }
        if (d == null) return null;
        switch (Id)
        {
            case BitN: return d[0] != 0;
            case Guid: return new Guid(d);
            case FltN: return d.Length == 4 ? BitConverter.ToSingle(d) : BitConverter.ToDouble(d);
            case DateTimeN:
                if (d.Length == 4) return Epoch.AddDays(BitConverter.ToUInt16(d)).AddMinutes(BitConverter.ToUInt16(d, 2));
                // datetime counts 1/300 s; the database keeps milliseconds, so round to them
                return Epoch.AddDays(BitConverter.ToInt32(d)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(d, 4) / 0.3));
            case DecimalN or NumericN:
                var m = new byte[12];
                Array.Copy(d, 1, m, 0, Math.Min(12, d.Length - 1));
                return new decimal(BitConverter.ToInt32(m), BitConverter.ToInt32(m, 4), BitConverter.ToInt32(m, 8), d[0] == 0, Scale);
            case NVarChar or NChar or NText: return Encoding.Unicode.GetString(d);
            // Varchar and text bytes are always decoded as Latin-1, and the collation skipped when
            // the type was read is ignored, whereas SQL Server decodes them by the code page of
            // their collation.
            case BigVarChar or BigChar or Text: return Encoding.Latin1.GetString(d);
            case BigVarBin or BigBinary or Image: return d;
            default: // IntN
                return d.Length switch { 1 => d[0], 2 => BitConverter.ToInt16(d), 4 => BitConverter.ToInt32(d), _ => (object)BitConverter.ToInt64(d) };
        }
    }

    /// <summary>The type this one is sent back as (output parameters): the nullable kinds the stand-in writes.</summary>
    public TdsType Writable => Id is DecimalN or NumericN ? new(DecimalN, 17, Prec, Scale)
        : Id is Guid or IntN or BitN or FltN or DateTimeN or NVarChar or BigVarBin ? this
        : Id is BigBinary or Image ? new(BigVarBin, 0xFFFF) : new(NVarChar, 0xFFFF);

    public void Write(BinaryWriter w)
    {
        w.Write(Id);
        if (IsShortLen) w.Write((ushort)Len);
        else w.Write((byte)Len);
        if (Id is DecimalN or NumericN) { w.Write(Prec); w.Write(Scale); }
        if (IsChar) w.Write(Collation);
    }

    public void WriteValue(BinaryWriter w, object v)
    {
        if (v == null || v is DBNull)
        {
            if (IsPlp) w.Write(ulong.MaxValue);
            else if (IsShortLen) w.Write(ushort.MaxValue);
            else w.Write((byte)0);
            return;
        }
        switch (Id)
        {
            case Guid:
                w.Write((byte)16);
                w.Write((v is Guid g ? g : v is byte[] b ? new Guid(b) : System.Guid.Parse(v.ToString())).ToByteArray());
                break;
            case BitN:
                w.Write((byte)1);
                w.Write((byte)(Convert.ToBoolean(v) ? 1 : 0));
                break;
            case IntN:
                w.Write((byte)Len);
                w.Write(BitConverter.GetBytes(Convert.ToInt64(v)), 0, Len);
                break;
            case FltN:
                w.Write((byte)Len);
                if (Len == 4) w.Write(Convert.ToSingle(v)); else w.Write(Convert.ToDouble(v));
                break;
            case DateTimeN:
                var dt = Convert.ToDateTime(v);
                int days = (dt.Date - Epoch).Days;
                long ticks = (long)Math.Round(dt.TimeOfDay.Ticks * 300.0 / TimeSpan.TicksPerSecond);
                if (ticks == 300L * 86400) { days++; ticks = 0; }
                w.Write((byte)Len);
                if (Len == 4) { w.Write((ushort)days); w.Write((ushort)(ticks / 300 / 60)); }
                else { w.Write(days); w.Write((uint)ticks); }
                break;
            case DecimalN or NumericN:
                int[] bits = decimal.GetBits(Math.Round(Convert.ToDecimal(v), Scale));
                var mant = (new BigInteger((uint)bits[2]) << 64 | new BigInteger((uint)bits[1]) << 32 | (uint)bits[0])
                    * BigInteger.Pow(10, Scale - ((bits[3] >> 16) & 0xFF));
                var mb = new byte[16];
                mant.TryWriteBytes(mb, out _, isUnsigned: true);
                w.Write((byte)17);
                w.Write((byte)(bits[3] < 0 ? 0 : 1));
                w.Write(mb);
                break;
            default: // NVarChar, BigVarBin
                byte[] data = Id == NVarChar ? Encoding.Unicode.GetBytes(Convert.ToString(v, CultureInfo.InvariantCulture)) : (byte[])v;
                if (IsPlp)
                {
                    w.Write((ulong)data.Length);
                    if (data.Length > 0) { w.Write(data.Length); w.Write(data); }
                    w.Write(0);
                }
                else { w.Write((ushort)data.Length); w.Write(data); }
                break;
        }
    }
}

/// <summary>Reads the fields of one request message.</summary>
class TdsReader(byte[] data, int pos = 0)
{
    public int Pos = pos;
    public bool More => Pos < data.Length;
    public byte U8() => data[Pos++];
    public int U16() { Pos += 2; return BinaryPrimitives.ReadUInt16LittleEndian(data.AsSpan(Pos - 2)); }
    public int I32() { Pos += 4; return BinaryPrimitives.ReadInt32LittleEndian(data.AsSpan(Pos - 4)); }
    public byte[] Bytes(int n) { Pos += n; return data[(Pos - n)..Pos]; }
    public string Str(int chars) => Encoding.Unicode.GetString(Bytes(chars * 2));
    public string BVarChar() => Str(U8());

    public byte[] Plp()
    {
        long total = BinaryPrimitives.ReadInt64LittleEndian(Bytes(8));
        if (total == -1) return null;
        var ms = new MemoryStream();
        for (int n; (n = I32()) > 0;) ms.Write(Bytes(n));
        return ms.ToArray();
    }
}

/// <summary>Writes one reply: tokens go into a buffer that is sent in packets of at most 4096 bytes as it fills.</summary>
class TdsReply(Stream net) : BinaryWriter(new MemoryStream())
{
    /// <summary>
    /// The packet size is fixed here, while SQL Server uses the size negotiated with the client at
    /// login.
    /// </summary>
    public const int PacketSize = 4096;
    public const byte Done = 0xFD, DoneProc = 0xFE, DoneInProc = 0xFF;
    public const ushort More = 0x01, Error = 0x02, Count = 0x10, Attention = 0x20;
    byte packetId = 1;

    /// <summary>Sends the full packets written so far; with last, sends the rest as the final packet.</summary>
    public void Send(bool last = false)
    {
        var ms = (MemoryStream)OutStream;
        byte[] b = ms.GetBuffer();
        int len = (int)ms.Length, off = 0, max = PacketSize - 8;
        while (len - off > max || last)
        {
            int n = Math.Min(max, len - off);
            bool end = last && off + n == len;
            // The SPID bytes are always zero here, while SQL Server puts the session's process id
            // in them.
            var head = new byte[] { 4, (byte)(end ? 1 : 0), (byte)((n + 8) >> 8), (byte)(n + 8), 0, 0, packetId++, 0 };
            net.Write(head);
            net.Write(b, off, n);
            off += n;
            if (end) break;
        }
        Buffer.BlockCopy(b, off, b, 0, len - off);
        ms.SetLength(len - off);
        if (last) net.Flush();
    }

    public void BVarChar(string s) { Write((byte)s.Length); Write(Encoding.Unicode.GetBytes(s)); }

    public void DoneToken(byte token, ushort status, ushort cmd = 0, long rows = 0)
    {
        Write(token); Write(status); Write(cmd); Write(rows);
    }

    public void ErrorToken(int number, byte cls, string msg)
    {
        Write((byte)0xAA);
        // The state is always 1, the server and procedure names are empty and the line number is
        // 0, whereas SQL Server fills in its own name, the real state and the failing line.
        Write((ushort)(4 + 1 + 1 + 2 + msg.Length * 2 + 1 + 1 + 4));
        Write(number); Write((byte)1); Write(cls);
        Write((ushort)msg.Length); Write(Encoding.Unicode.GetBytes(msg));
        Write((byte)0); Write((byte)0); // server name, procedure name
        Write(0); // line number
    }

    public void EnvChange(byte type, string value, string old)
    {
        Write((byte)0xE3);
        Write((ushort)(3 + (value.Length + old.Length) * 2));
        Write(type); BVarChar(value); BVarChar(old);
    }

    public void Columns(TdsType[] types, string[] names)
    {
        Write((byte)0x81);
        Write((ushort)types.Length);
        for (int i = 0; i < types.Length; i++)
        {
            Write(0); // user type
            // Every column is reported as nullable and updatable whatever its source, while SQL
            // Server reports each column's actual flags.
            Write((ushort)0x0009); // nullable, updatable
            types[i].Write(this);
            BVarChar(names[i]);
        }
    }

    public void Row(TdsType[] types, object[] values)
    {
        Write((byte)0xD1);
        for (int i = 0; i < types.Length; i++) types[i].WriteValue(this, values[i]);
        Send();
    }

    public void ReturnValue(int ordinal, string name, TdsType t, object value)
    {
        Write((byte)0xAC);
        Write((ushort)ordinal);
        BVarChar(name);
        Write((byte)1); // output parameter
        Write(0); Write((ushort)0x0009);
        t.Write(this);
        t.WriteValue(this, value);
    }
}
