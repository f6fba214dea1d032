// Stand-in for Microsoft SQL Server: the TDS data types. Reads parameter values as the client sends
// them, and writes column metadata and values in the types that SqlClient's typed getters expect
// (int, bigint, bit, datetime, decimal, nvarchar ...), chosen from MariaDB's column types.
using System.Data;
using System.Globalization;
using System.Numerics;
using System.Text;
using MySqlConnector;

namespace SqlServerStandIn;

/// <summary>One TDS TYPE_INFO: the type byte and its length, precision and scale.</summary>
public sealed class TdsType
{
    public const byte Null = 0x1F, Int1 = 0x30, Bit = 0x32, Int2 = 0x34, Int4 = 0x38, DateTim4 = 0x3A, Flt4 = 0x3B,
        Money = 0x3C, DateTime = 0x3D, Flt8 = 0x3E, Money4 = 0x7A, Int8 = 0x7F, Guid = 0x24, IntN = 0x26,
        DateN = 0x28, TimeN = 0x29, DateTime2N = 0x2A, BitN = 0x68, DecimalN = 0x6A, NumericN = 0x6C, FltN = 0x6D,
        MoneyN = 0x6E, DateTimN = 0x6F, BigVarBin = 0xA5, BigVarChr = 0xA7, BigBinary = 0xAD, BigChar = 0xAF,
        NVarChar = 0xE7, NChar = 0xEF;

    /// <summary>LCID 0x409, SQL_Latin1_General_CP1_CI_AS (code page 1252).</summary>
    public static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };
    static readonly System.DateTime Base1900 = new System.DateTime(1900, 1, 1);
    static readonly Encoding Cp1252;

    static TdsType()
    {
        Encoding.RegisterProvider(CodePagesEncodingProvider.Instance);
        Cp1252 = Encoding.GetEncoding(1252);
    }

    public byte Code;
    public int MaxLen;          // byte length; 0xFFFF = max (PLP)
    public byte Precision, Scale;
    /// <summary>
    /// Every string type shares this one fixed collation unless ReadInfo replaces it. SQL Server
    /// instead sends each column's own collation in its TYPE_INFO.
    /// </summary>
    public byte[] CollationBytes = Collation;

    bool IsPlp => MaxLen == 0xFFFF && (Code == NVarChar || Code == BigVarChr || Code == BigVarBin);

    // ---------------------------------------------------------------- from MariaDB's columns

    /// <summary>The TDS type announced for a MariaDB result column (every column is sent as nullable).</summary>
    public static TdsType ForColumn(MySqlDbColumn col)
    {
        switch (col.ProviderType)
        {
            case MySqlDbType.Int32: case MySqlDbType.Int24: case MySqlDbType.UInt16: case MySqlDbType.UInt24:
                return new TdsType { Code = IntN, MaxLen = 4 };
            case MySqlDbType.Int64: case MySqlDbType.UInt32:
                return new TdsType { Code = IntN, MaxLen = 8 };
            case MySqlDbType.Int16: case MySqlDbType.Byte: case MySqlDbType.Year:
                return new TdsType { Code = IntN, MaxLen = 2 };
            case MySqlDbType.UByte:
                return new TdsType { Code = IntN, MaxLen = 1 };
            case MySqlDbType.UInt64:
                return Decimal(20, 0);
            case MySqlDbType.Bool:
                return new TdsType { Code = BitN, MaxLen = 1 };
            case MySqlDbType.Bit:
                return col.ColumnSize == 1 ? new TdsType { Code = BitN, MaxLen = 1 } : new TdsType { Code = IntN, MaxLen = 8 };
            case MySqlDbType.Decimal: case MySqlDbType.NewDecimal:
                int p = Math.Clamp(col.NumericPrecision ?? 18, 1, 38), s = Math.Clamp(col.NumericScale ?? 0, 0, p);
                return Decimal(p, s);
            case MySqlDbType.Double:
                return new TdsType { Code = FltN, MaxLen = 8 };
            case MySqlDbType.Float:
                return new TdsType { Code = FltN, MaxLen = 4 };
            case MySqlDbType.DateTime: case MySqlDbType.Timestamp: case MySqlDbType.Newdate:
                return new TdsType { Code = DateTimN, MaxLen = 8 };
            case MySqlDbType.Date:
                return new TdsType { Code = DateN };
            case MySqlDbType.Time:
                return new TdsType { Code = TimeN, Scale = 7 };
            case MySqlDbType.Guid:
                return new TdsType { Code = Guid, MaxLen = 16 };
            case MySqlDbType.Null:
                return new TdsType { Code = IntN, MaxLen = 4 };
            case MySqlDbType.Binary: case MySqlDbType.VarBinary: case MySqlDbType.TinyBlob: case MySqlDbType.Blob:
            case MySqlDbType.MediumBlob: case MySqlDbType.LongBlob: case MySqlDbType.Geometry:
                int bytes = col.ColumnSize ?? int.MaxValue;
                return new TdsType { Code = BigVarBin, MaxLen = bytes is > 0 and <= 8000 ? bytes : 0xFFFF };
            default: // every string type
                int chars = col.ColumnSize ?? int.MaxValue;
                return new TdsType { Code = NVarChar, MaxLen = chars is > 0 and <= 4000 ? chars * 2 : 0xFFFF };
        }
    }

    static TdsType Decimal(int p, int s) =>
        new TdsType { Code = DecimalN, Precision = (byte)p, Scale = (byte)s, MaxLen = p <= 9 ? 5 : p <= 19 ? 9 : p <= 28 ? 13 : 17 };

    // ---------------------------------------------------------------- TYPE_INFO on the wire

    public static TdsType ReadInfo(BinaryReader r)
    {
        var t = new TdsType { Code = r.ReadByte() };
        switch (t.Code)
        {
            case Null: case Int1: case Bit: case Int2: case Int4: case DateTim4: case Flt4: case Money: case DateTime:
            case Flt8: case Money4: case Int8:
                t.MaxLen = FixedLength(t.Code); break;
            case Guid: case IntN: case BitN: case FltN: case MoneyN: case DateTimN:
                t.MaxLen = r.ReadByte(); break;
            case DecimalN: case NumericN:
                t.MaxLen = r.ReadByte(); t.Precision = r.ReadByte(); t.Scale = r.ReadByte(); break;
            case DateN: break;
            case TimeN: case DateTime2N:
                t.Scale = r.ReadByte(); break;
            case BigVarChr: case BigChar: case NVarChar: case NChar:
                t.MaxLen = r.ReadUInt16(); t.CollationBytes = r.ReadBytes(5); break;
            case BigVarBin: case BigBinary:
                t.MaxLen = r.ReadUInt16(); break;
            default:
                // Any other type byte throws here. Real SQL Server accepts more TYPE_INFO codes,
                // such as datetimeoffset, xml, text, ntext, image and sql_variant.
                throw new NotSupportedException($"TDS type 0x{t.Code:X2} is not supported by the stand-in.");
        }
        return t;
    }

    static int FixedLength(byte code) => code switch
    {
        Null => 0, Int1 or Bit => 1, Int2 => 2, Int4 or DateTim4 or Flt4 or Money4 => 4, _ => 8
    };

    public void WriteInfo(BinaryWriter w)
    {
        w.Write(Code);
        switch (Code)
        {
            case Guid: case IntN: case BitN: case FltN: case MoneyN: case DateTimN:
                w.Write((byte)MaxLen); break;
            case DecimalN: case NumericN:
                w.Write((byte)MaxLen); w.Write(Precision); w.Write(Scale); break;
            case TimeN: case DateTime2N:
                w.Write(Scale); break;
            case BigVarChr: case BigChar: case NVarChar: case NChar:
                w.Write((ushort)MaxLen); w.Write(CollationBytes); break;
            case BigVarBin: case BigBinary:
                w.Write((ushort)MaxLen); break;
        }
    }

    // ---------------------------------------------------------------- values

    /// <summary>Reads one value of this type; DBNull for NULL.</summary>
    public object ReadValue(BinaryReader r)
    {
        int len;
        switch (Code)
        {
            case Null: return DBNull.Value;
            case Int1: case Bit: case Int2: case Int4: case DateTim4: case Flt4: case Money: case DateTime: case Flt8:
            case Money4: case Int8:
                return Decode(Code, r.ReadBytes(MaxLen));
            case BigVarChr: case BigChar: case NVarChar: case NChar: case BigVarBin: case BigBinary:
                byte[] data;
                if (IsPlp) data = ReadPlp(r);
                else { len = r.ReadUInt16(); data = len == 0xFFFF ? null : r.ReadBytes(len); }
                if (data == null) return DBNull.Value;
                if (Code == NVarChar || Code == NChar) return Encoding.Unicode.GetString(data);
                // varchar and char values are always decoded as code page 1252. The five collation
                // bytes read in ReadInfo are ignored. SQL Server instead takes the code page from
                // the value's collation.
                if (Code == BigVarChr || Code == BigChar) return Cp1252.GetString(data);
                return data;
            default:
                len = r.ReadByte();
                return len == 0 ? DBNull.Value : Decode(Code, r.ReadBytes(len));
        }
    }

    static byte[] ReadPlp(BinaryReader r)
    {
        ulong total = r.ReadUInt64();
        if (total == ulong.MaxValue) return null;
        var ms = new MemoryStream();
        for (uint chunk; (chunk = r.ReadUInt32()) != 0;) ms.Write(r.ReadBytes((int)chunk));
        return ms.ToArray();
    }

    object Decode(byte code, byte[] b)
    {
        switch (code)
        {
            case Int1: return b[0];
            case Bit: case BitN: return b[0] != 0;
            case Int2: return BitConverter.ToInt16(b);
            case Int4: return BitConverter.ToInt32(b);
            case Int8: return BitConverter.ToInt64(b);
            case IntN: return b.Length switch { 1 => b[0], 2 => BitConverter.ToInt16(b), 4 => BitConverter.ToInt32(b), _ => (object)BitConverter.ToInt64(b) };
            case Flt4: return BitConverter.ToSingle(b);
            case Flt8: return BitConverter.ToDouble(b);
            case FltN: return b.Length == 4 ? BitConverter.ToSingle(b) : (object)BitConverter.ToDouble(b);
            case Money4: return BitConverter.ToInt32(b) / 10000m;
            case Money: return MoneyValue(b);
            case MoneyN: return b.Length == 4 ? BitConverter.ToInt32(b) / 10000m : MoneyValue(b);
            case DateTim4: return Base1900.AddDays(BitConverter.ToUInt16(b)).AddMinutes(BitConverter.ToUInt16(b, 2));
            case DateTime: return DateTimeValue(b);
            case DateTimN: return b.Length == 4 ? Base1900.AddDays(BitConverter.ToUInt16(b)).AddMinutes(BitConverter.ToUInt16(b, 2)) : DateTimeValue(b);
            case Guid: return new System.Guid(b);
            case DecimalN: case NumericN:
                var mag = new BigInteger(b.AsSpan(1), isUnsigned: true);
                decimal d = (decimal)mag / (decimal)BigInteger.Pow(10, Scale);
                return b[0] == 1 ? d : -d;
            case DateN: return new System.DateTime(1, 1, 1).AddDays(b[0] | b[1] << 8 | b[2] << 16);
            case TimeN: return TimeValue(b, b.Length);
            case DateTime2N:
                int n = b.Length - 3;
                return new System.DateTime(1, 1, 1).AddDays(b[n] | b[n + 1] << 8 | b[n + 2] << 16) + TimeValue(b, n);
        }
        throw new NotSupportedException($"TDS type 0x{code:X2} is not supported by the stand-in.");
    }

    static decimal MoneyValue(byte[] b) => ((long)BitConverter.ToInt32(b) << 32 | BitConverter.ToUInt32(b, 4)) / 10000m;

    static System.DateTime DateTimeValue(byte[] b) =>
        Base1900.AddDays(BitConverter.ToInt32(b)).AddMilliseconds(BitConverter.ToUInt32(b, 4) * 10 / 3.0);

    TimeSpan TimeValue(byte[] b, int n)
    {
        long units = 0;
        for (int i = n - 1; i >= 0; i--) units = units << 8 | b[i];
        for (int i = Scale; i < 7; i++) units *= 10;
        return new TimeSpan(units);
    }

    /// <summary>Writes one value (a MariaDB value or a parameter's value) in this type.</summary>
    public void WriteValue(BinaryWriter w, object v)
    {
        bool isNull = v == null || v is DBNull;
        switch (Code)
        {
            case IntN:
                if (isNull) { w.Write((byte)0); return; }
                w.Write((byte)MaxLen);
                switch (MaxLen)
                {
                    case 1: w.Write(Convert.ToByte(v)); break;
                    case 2: w.Write(Convert.ToInt16(v)); break;
                    case 4: w.Write(Convert.ToInt32(v)); break;
                    default: w.Write(Convert.ToInt64(v)); break;
                }
                return;
            case BitN:
                if (isNull) { w.Write((byte)0); return; }
                w.Write((byte)1); w.Write((byte)(Convert.ToBoolean(v) ? 1 : 0)); return;
            case FltN:
                if (isNull) { w.Write((byte)0); return; }
                w.Write((byte)MaxLen);
                if (MaxLen == 4) w.Write(Convert.ToSingle(v)); else w.Write(Convert.ToDouble(v));
                return;
            case MoneyN:
                if (isNull) { w.Write((byte)0); return; }
                long money = (long)Math.Round(Convert.ToDecimal(v) * 10000m);
                w.Write((byte)MaxLen);
                if (MaxLen == 4) w.Write((int)money); else { w.Write((int)(money >> 32)); w.Write((uint)money); }
                return;
            case DateTimN:
                if (isNull) { w.Write((byte)0); return; }
                var dt = ToDateTime(v);
                int days = (int)Math.Floor((dt - Base1900).TotalDays);
                long ticks300 = (long)Math.Round((dt - Base1900.AddDays(days)).Ticks * 300.0 / TimeSpan.TicksPerSecond);
                if (ticks300 >= 25920000) { days++; ticks300 = 0; }
                w.Write((byte)8); w.Write(days); w.Write((uint)ticks300);
                return;
            case DateN:
                if (isNull) { w.Write((byte)0); return; }
                int d0 = (int)(ToDateTime(v).Date - System.DateTime.MinValue).TotalDays;
                w.Write((byte)3); w.Write((byte)d0); w.Write((byte)(d0 >> 8)); w.Write((byte)(d0 >> 16));
                return;
            case TimeN:
                if (isNull) { w.Write((byte)0); return; }
                long units = (v is TimeSpan ts ? ts : ToDateTime(v).TimeOfDay).Ticks;
                for (int i = Scale; i < 7; i++) units /= 10;
                int tlen = Scale <= 2 ? 3 : Scale <= 4 ? 4 : 5;
                w.Write((byte)tlen);
                for (int i = 0; i < tlen; i++) w.Write((byte)(units >> (8 * i)));
                return;
            case Guid:
                if (isNull) { w.Write((byte)0); return; }
                w.Write((byte)16); w.Write((v is System.Guid g ? g : System.Guid.Parse(v.ToString())).ToByteArray());
                return;
            case DecimalN: case NumericN:
                if (isNull) { w.Write((byte)0); return; }
                WriteDecimal(w, Convert.ToDecimal(v, CultureInfo.InvariantCulture));
                return;
            case NVarChar: case NChar: case BigVarChr: case BigChar: case BigVarBin: case BigBinary:
                byte[] data = isNull ? null
                    : v is byte[] bytes ? bytes
                    : Code == BigVarChr || Code == BigChar ? Cp1252.GetBytes(Text(v))
                    : Code == BigVarBin || Code == BigBinary ? Encoding.UTF8.GetBytes(Text(v))
                    : Encoding.Unicode.GetBytes(Text(v));
                if (IsPlp)
                {
                    if (data == null) { w.Write(ulong.MaxValue); return; }
                    w.Write((ulong)data.Length);
                    if (data.Length > 0) { w.Write((uint)data.Length); w.Write(data); }
                    w.Write(0u);
                }
                else if (data == null) w.Write((ushort)0xFFFF);
                else { w.Write((ushort)data.Length); w.Write(data); }
                return;
        }
        throw new NotSupportedException($"TDS type 0x{Code:X2} is not supported by the stand-in.");
    }

    static string Text(object v) => v switch
    {
        System.DateTime dt => dt.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture),
        _ => Convert.ToString(v, CultureInfo.InvariantCulture)
    };

    static System.DateTime ToDateTime(object v) => v switch
    {
        System.DateTime dt => dt,
        MySqlDateTime mdt => mdt.IsValidDateTime ? mdt.GetDateTime() : System.DateTime.MinValue,
        _ => Convert.ToDateTime(v, CultureInfo.InvariantCulture)
    };

    void WriteDecimal(BinaryWriter w, decimal value)
    {
        // the magnitude at this type's scale, as an integer
        string digits = Math.Round(Math.Abs(value), Math.Min((int)Scale, 28), MidpointRounding.AwayFromZero).ToString(CultureInfo.InvariantCulture);
        int dot = digits.IndexOf('.');
        string whole = dot < 0 ? digits : digits[..dot], frac = dot < 0 ? "" : digits[(dot + 1)..];
        var mag = BigInteger.Parse(whole + frac.PadRight(Scale, '0')[..Scale], CultureInfo.InvariantCulture);
        var magBytes = new byte[MaxLen - 1];
        mag.TryWriteBytes(magBytes, out _, isUnsigned: true);
        w.Write((byte)MaxLen);
        w.Write((byte)(value < 0 ? 0 : 1));
        w.Write(magBytes);
    }
}
