/*
 * Encodes the server's replies as TDS tokens and decodes the typed parameter values of RPC
 * requests. TdsWriter builds one message in a memory stream: Sized writes each length-prefixed
 * token's body into a separate writer, then writes the token byte, the body length and the body.
 * ColMetadata fixes each column's kind, and Row must then be given values of the CLR type that
 * matches that kind. TdsReader.ReadValue reads one value at a position and moves that position
 * past it, so values have to be read in the order they were sent.
 */
using System.Buffers.Binary;
using System.Numerics;
using System.Text;

namespace SqlServerStandIn
{
    /// <summary>The SQL Server types the stand-in sends in result sets.</summary>
    internal enum SqlKind { Int, BigInt, Bit, Decimal, Float, DateTime, NVarChar, NVarCharMax }

    internal sealed class ColumnInfo
    {
        public string Name = "";
        public SqlKind Kind;
        public byte Precision = 38, Scale;
    }

    /// <summary>Builds a TDS token stream (little-endian) for one response message.</summary>
    internal sealed class TdsWriter
    {
        // SQL_Latin1_General_CP1_CI_AS
        public static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };
        public const byte DoneToken = 0xFD, DoneProcToken = 0xFE, DoneInProcToken = 0xFF;
        public const ushort DoneMore = 0x01, DoneError = 0x02, DoneCount = 0x10, DoneAttn = 0x20;
        static readonly DateTime Epoch1900 = new DateTime(1900, 1, 1);

        readonly MemoryStream ms = new MemoryStream();

        public byte[] ToArray() => ms.ToArray();
        public void Byte(int b) => ms.WriteByte((byte)b);
        public void Bytes(byte[] b) => ms.Write(b, 0, b.Length);
        public void UShort(int v) { Byte(v); Byte(v >> 8); }
        public void Int(int v) { var b = new byte[4]; BinaryPrimitives.WriteInt32LittleEndian(b, v); Bytes(b); }
        public void Long(long v) { var b = new byte[8]; BinaryPrimitives.WriteInt64LittleEndian(b, v); Bytes(b); }
        public void BVarChar(string s) { Byte(s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }
        public void USVarChar(string s) { UShort(s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }

        void Sized(byte token, Action<TdsWriter> body)
        {
            var w = new TdsWriter();
            body(w);
            var b = w.ToArray();
            Byte(token); UShort(b.Length); Bytes(b);
        }

        public void LoginAck() => Sized(0xAD, w =>
        {
            w.Byte(1); w.Bytes(new byte[] { 0x74, 0x00, 0x00, 0x04 });
            w.BVarChar("Microsoft SQL Server"); w.Bytes(new byte[] { 16, 0, 0x0F, 0xA0 });
        });

        public void EnvChange(byte type, string newValue, string oldValue) => Sized(0xE3, w =>
        {
            w.Byte(type); w.BVarChar(newValue); w.BVarChar(oldValue);
        });

        public void EnvCollation() => Sized(0xE3, w =>
        {
            w.Byte(7); w.Byte(Collation.Length); w.Bytes(Collation); w.Byte(0);
        });

        public void Error(int number, string message, int line) => Sized(0xAA, w =>
        {
            // Every error goes out with state 1 and severity 16 and names this server, whatever
            // the failure was, whereas SQL Server sets these per error.
            w.Int(number); w.Byte(1); w.Byte(16); w.USVarChar(message);
            w.BVarChar("SqlServerStandIn"); w.BVarChar(""); w.Int(line);
        });

        public void Done(byte token, int status, int curCmd, long count)
        {
            Byte(token); UShort(status); UShort(curCmd); Long(count);
        }

        public void ReturnStatus(int value) { Byte(0x79); Int(value); }

        public void ColMetadata(List<ColumnInfo> cols)
        {
            Byte(0x81); UShort(cols.Count);
            foreach (var c in cols)
            {
                Int(0); UShort(0x0009); // user type; nullable, updatable unknown
                switch (c.Kind)
                {
                    case SqlKind.Int: Byte(0x26); Byte(4); break;
                    case SqlKind.BigInt: Byte(0x26); Byte(8); break;
                    case SqlKind.Bit: Byte(0x68); Byte(1); break;
                    case SqlKind.Float: Byte(0x6D); Byte(8); break;
                    case SqlKind.DateTime: Byte(0x6F); Byte(8); break;
                    // Decimal columns always declare the 17-byte length, whatever the precision,
                    // where SQL Server declares 5, 9, 13 or 17 bytes as the precision requires.
                    case SqlKind.Decimal: Byte(0x6A); Byte(17); Byte(c.Precision); Byte(c.Scale); break;
                    case SqlKind.NVarChar: Byte(0xE7); UShort(8000); Bytes(Collation); break;
                    default: Byte(0xE7); UShort(0xFFFF); Bytes(Collation); break;
                }
                BVarChar(c.Name);
            }
        }

        /// <summary>Writes one ROW token; values are already the CLR type of each column, or null.</summary>
        public void Row(List<ColumnInfo> cols, object[] values)
        {
            Byte(0xD1);
            for (int i = 0; i < cols.Count; i++)
            {
                var c = cols[i];
                var v = values[i];
                switch (c.Kind)
                {
                    case SqlKind.Int:
                        if (v == null) Byte(0); else { Byte(4); Int((int)v); }
                        break;
                    case SqlKind.BigInt:
                        if (v == null) Byte(0); else { Byte(8); Long((long)v); }
                        break;
                    case SqlKind.Bit:
                        if (v == null) Byte(0); else { Byte(1); Byte((bool)v ? 1 : 0); }
                        break;
                    case SqlKind.Float:
                        if (v == null) Byte(0); else { Byte(8); Long(BitConverter.DoubleToInt64Bits((double)v)); }
                        break;
                    case SqlKind.DateTime:
                        if (v == null) { Byte(0); break; }
                        var d = (DateTime)v;
                        // Dates before the 1900 epoch are raised to it, whereas SQL Server's
                        // datetime reaches back to 1753 with negative day counts. Times count in
                        // 1/300 seconds and are capped at the day's last tick: 23:59:59.999 is
                        // 86399999 ms × 0.3, which rounds to 25920000 and is capped to 25919999,
                        // so it never rolls into the next day.
                        if (d < Epoch1900) d = Epoch1900;
                        int ticks = (int)Math.Round(d.TimeOfDay.TotalMilliseconds * 0.3);
                        Byte(8); Int((d.Date - Epoch1900).Days); Int(Math.Min(ticks, 25919999));
                        break;
                    case SqlKind.Decimal:
                        if (v == null) { Byte(0); break; }
                        var m = (decimal)v;
                        var big = new BigInteger(decimal.Truncate(Math.Round(m, c.Scale, MidpointRounding.AwayFromZero) * Pow10(c.Scale)));
                        var mag = BigInteger.Abs(big).ToByteArray();
                        var buf = new byte[16];
                        Array.Copy(mag, buf, Math.Min(mag.Length, 16));
                        Byte(17); Byte(big.Sign < 0 ? 0 : 1); Bytes(buf);
                        break;
                    case SqlKind.NVarChar:
                        if (v == null) UShort(0xFFFF);
                        else { var b = Encoding.Unicode.GetBytes((string)v); UShort(b.Length); Bytes(b); }
                        break;
                    default:
                        if (v == null) { Long(-1); break; }
                        var s = Encoding.Unicode.GetBytes((string)v);
                        Long(s.Length);
                        if (s.Length > 0) { Int(s.Length); Bytes(s); }
                        Int(0);
                        break;
                }
            }
        }

        static decimal Pow10(int n) { decimal r = 1; for (int i = 0; i < n; i++) r *= 10; return r; }
    }

    /// <summary>Reads the typed parameter values of an RPC request.</summary>
    internal static class TdsReader
    {
        static readonly DateTime Epoch1900 = new DateTime(1900, 1, 1);

        public static object ReadValue(byte[] d, ref int p)
        {
            byte type = d[p++];
            switch (type)
            {
                case 0x30: return (long)d[p++];
                case 0x34: { long v = BinaryPrimitives.ReadInt16LittleEndian(d.AsSpan(p)); p += 2; return v; }
                case 0x38: { long v = BinaryPrimitives.ReadInt32LittleEndian(d.AsSpan(p)); p += 4; return v; }
                case 0x7F: { long v = BinaryPrimitives.ReadInt64LittleEndian(d.AsSpan(p)); p += 8; return v; }
                case 0x32: return d[p++] != 0;
                case 0x3E: { double v = BitConverter.Int64BitsToDouble(BinaryPrimitives.ReadInt64LittleEndian(d.AsSpan(p))); p += 8; return v; }
                case 0x3B: { double v = BitConverter.Int32BitsToSingle(BinaryPrimitives.ReadInt32LittleEndian(d.AsSpan(p))); p += 4; return v; }
                case 0x3D: { var v = DateTime8(d, p); p += 8; return v; }
                case 0x26: case 0x68: case 0x6D: case 0x6F: case 0x6E: case 0x24:
                    {
                        p++; // max length
                        int len = d[p++];
                        if (len == 0) return null;
                        var s = d.AsSpan(p, len); p += len;
                        if (type == 0x26) return len switch { 1 => (long)s[0], 2 => BinaryPrimitives.ReadInt16LittleEndian(s), 4 => BinaryPrimitives.ReadInt32LittleEndian(s), _ => BinaryPrimitives.ReadInt64LittleEndian(s) };
                        if (type == 0x68) return s[0] != 0;
                        if (type == 0x6D) return len == 4 ? BitConverter.Int32BitsToSingle(BinaryPrimitives.ReadInt32LittleEndian(s)) : BitConverter.Int64BitsToDouble(BinaryPrimitives.ReadInt64LittleEndian(s));
                        if (type == 0x24) return new Guid(s).ToString();
                        if (type == 0x6E)
                        {
                            long money = len == 4 ? BinaryPrimitives.ReadInt32LittleEndian(s) : ((long)BinaryPrimitives.ReadInt32LittleEndian(s) << 32) | BinaryPrimitives.ReadUInt32LittleEndian(s.Slice(4));
                            return money / 10000m;
                        }
                        if (len == 4) return Epoch1900.AddDays(BinaryPrimitives.ReadUInt16LittleEndian(s)).AddMinutes(BinaryPrimitives.ReadUInt16LittleEndian(s.Slice(2)));
                        return DateTime8(d, p - 8);
                    }
                case 0x6A: case 0x6C:
                    {
                        p++; p++; int scale = d[p++];
                        int len = d[p++];
                        if (len == 0) return null;
                        bool positive = d[p] != 0;
                        var mag = new byte[len]; // trailing zero byte keeps the BigInteger positive
                        Array.Copy(d, p + 1, mag, 0, len - 1);
                        p += len;
                        var big = new BigInteger(mag);
                        decimal v = (decimal)big;
                        for (int i = 0; i < scale; i++) v /= 10;
                        return positive ? v : -v;
                    }
                case 0x28:
                    {
                        int len = d[p++];
                        if (len == 0) return null;
                        var v = DateTime.MinValue.AddDays(d[p] | d[p + 1] << 8 | d[p + 2] << 16); p += 3;
                        return v;
                    }
                case 0x2A:
                    {
                        int scale = d[p++];
                        int len = d[p++];
                        if (len == 0) return null;
                        long t = 0;
                        for (int i = len - 4; i >= 0; i--) t = t << 8 | d[p + i];
                        for (int i = scale; i < 7; i++) t *= 10;
                        int days = d[p + len - 3] | d[p + len - 2] << 8 | d[p + len - 1] << 16;
                        p += len;
                        return DateTime.MinValue.AddDays(days).AddTicks(t);
                    }
                case 0xE7: case 0xEF: case 0xA7: case 0xAF: case 0xA5: case 0xAD:
                    {
                        int max = BinaryPrimitives.ReadUInt16LittleEndian(d.AsSpan(p)); p += 2;
                        bool text = type != 0xA5 && type != 0xAD;
                        if (text) p += 5;
                        byte[] data;
                        if (max == 0xFFFF) data = ReadPlp(d, ref p);
                        else
                        {
                            int len = BinaryPrimitives.ReadUInt16LittleEndian(d.AsSpan(p)); p += 2;
                            if (len == 0xFFFF) return null;
                            data = d.AsSpan(p, len).ToArray(); p += len;
                        }
                        if (data == null) return null;
                        return !text ? data : (type == 0xE7 || type == 0xEF) ? Encoding.Unicode.GetString(data) : Encoding.Latin1.GetString(data);
                    }
                case 0x63: case 0x23: case 0x22:
                    {
                        p += 4;
                        if (type != 0x22) p += 5;
                        int len = BinaryPrimitives.ReadInt32LittleEndian(d.AsSpan(p)); p += 4;
                        if (len < 0) return null;
                        var data = d.AsSpan(p, len).ToArray(); p += len;
                        return type == 0x63 ? Encoding.Unicode.GetString(data) : type == 0x23 ? Encoding.Latin1.GetString(data) : data;
                    }
                // Any type byte not handled above ends the request with an error, while SQL Server
                // accepts every parameter type of its protocol.
                default:
                    throw new NotSupportedException($"parameter type 0x{type:X2} is not supported by the stand-in");
            }
        }

        static DateTime DateTime8(byte[] d, int p)
        {
            int days = BinaryPrimitives.ReadInt32LittleEndian(d.AsSpan(p));
            uint ticks = BinaryPrimitives.ReadUInt32LittleEndian(d.AsSpan(p + 4));
            return Epoch1900.AddDays(days).AddMilliseconds(Math.Round(ticks / 0.3));
        }

        static byte[] ReadPlp(byte[] d, ref int p)
        {
            ulong total = BinaryPrimitives.ReadUInt64LittleEndian(d.AsSpan(p)); p += 8;
            if (total == ulong.MaxValue) return null;
            var ms = new MemoryStream();
            while (true)
            {
                int len = BinaryPrimitives.ReadInt32LittleEndian(d.AsSpan(p)); p += 4;
                if (len == 0) break;
                ms.Write(d, p, len); p += len;
            }
            return ms.ToArray();
        }
    }
}
