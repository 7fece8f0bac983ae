// Stands in for Microsoft SQL Server's wire protocol (TDS 7.x): packet framing and the tokens
// that System.Data.SqlClient reads (login acknowledgement, environment changes, column metadata,
// rows, return status, return values, errors, done).
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Net.Sockets;
using System.Text;

namespace SqlServer
{
    static class TdsType
    {
        public const byte Int1 = 0x30, Bit = 0x32, Int2 = 0x34, Int4 = 0x38, DateTim4 = 0x3A, Flt4 = 0x3B,
            Money = 0x3C, DateTime = 0x3D, Flt8 = 0x3E, Money4 = 0x7A, Int8 = 0x7F,
            Guid = 0x24, IntN = 0x26, Image = 0x22, Text = 0x23, NText = 0x63, BitN = 0x68,
            Decimal = 0x37, Numeric = 0x3F, DecimalN = 0x6A, NumericN = 0x6C, FltN = 0x6D, MoneyN = 0x6E,
            DateTimeN = 0x6F, DateN = 0x28, TimeN = 0x29, DateTime2N = 0x2A, DateTimeOffsetN = 0x2B,
            VarBinary = 0x25, VarChar = 0x27, Binary = 0x2D, Char = 0x2F,
            BigVarBinary = 0xA5, BigVarChar = 0xA7, BigBinary = 0xAD, BigChar = 0xAF,
            NVarChar = 0xE7, NChar = 0xEF, Xml = 0xF1, Udt = 0xF0, Tvp = 0xF3, SqlVariant = 0x62;
    }

    /// <summary>Type information of one column, parameter or return value, as TDS carries it.</summary>
    class TypeInfo
    {
        public byte Type;
        public int MaxLength;       // bytes; 0xFFFF for a (max) type sent in PLP chunks
        public byte Precision, Scale;
        public byte[] Collation;
        public bool Plp => MaxLength == 0xFFFF && (Type == TdsType.NVarChar || Type == TdsType.BigVarChar || Type == TdsType.BigVarBinary || Type == TdsType.Xml);
        public static readonly byte[] DefaultCollation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };

        public static TypeInfo NVarChar(int chars) => new TypeInfo { Type = TdsType.NVarChar, MaxLength = chars > 4000 ? 0xFFFF : chars * 2, Collation = DefaultCollation };
        public static TypeInfo IntN(int len) => new TypeInfo { Type = TdsType.IntN, MaxLength = len };
    }

    /// <summary>Reads values in TDS order from a request message.</summary>
    class TdsReader
    {
        readonly byte[] b; public int Pos; public readonly int End;
        public TdsReader(byte[] buffer, int pos, int end) { b = buffer; Pos = pos; End = end; }
        public bool AtEnd => Pos >= End;
        public byte Byte() => b[Pos++];
        public ushort UShort() { var v = BitConverter.ToUInt16(b, Pos); Pos += 2; return v; }
        public int Int() { var v = BitConverter.ToInt32(b, Pos); Pos += 4; return v; }
        public uint UInt() { var v = BitConverter.ToUInt32(b, Pos); Pos += 4; return v; }
        public long Long() { var v = BitConverter.ToInt64(b, Pos); Pos += 8; return v; }
        public byte[] Bytes(int n) { var r = new byte[n]; Buffer.BlockCopy(b, Pos, r, 0, n); Pos += n; return r; }
        /// <summary>Text as PostgreSQL keeps it: U+0000, which its text cannot hold, travels as U+E000 (TdsWriter.Value turns it back).</summary>
        public static string Pg(string s) => s.Replace('\0', '\uE000');
        public string Unicode(int chars) { var s = Encoding.Unicode.GetString(b, Pos, chars * 2); Pos += chars * 2; return s; }
        public string BVarChar() => Unicode(Byte());
        public string UsVarChar() => Unicode(UShort());

        public TypeInfo ReadTypeInfo()
        {
            var t = new TypeInfo { Type = Byte() };
            switch (t.Type)
            {
                case TdsType.IntN: case TdsType.BitN: case TdsType.FltN: case TdsType.MoneyN: case TdsType.DateTimeN: case TdsType.Guid:
                    t.MaxLength = Byte(); break;
                case TdsType.DecimalN: case TdsType.NumericN: case TdsType.Decimal: case TdsType.Numeric:
                    t.MaxLength = Byte(); t.Precision = Byte(); t.Scale = Byte(); break;
                case TdsType.DateN: t.MaxLength = 3; break;
                case TdsType.TimeN: case TdsType.DateTime2N: case TdsType.DateTimeOffsetN: t.Scale = Byte(); break;
                case TdsType.BigVarBinary: case TdsType.BigBinary: t.MaxLength = UShort(); break;
                case TdsType.BigVarChar: case TdsType.BigChar: case TdsType.NVarChar: case TdsType.NChar:
                    t.MaxLength = UShort(); t.Collation = Bytes(5); break;
                case TdsType.Image: t.MaxLength = Int(); break;
                case TdsType.Text: case TdsType.NText: t.MaxLength = Int(); t.Collation = Bytes(5); break;
                case TdsType.Xml: if (Byte() != 0) { BVarChar(); BVarChar(); UsVarChar(); } t.MaxLength = 0xFFFF; break;
                case TdsType.Int1: t.MaxLength = 1; break;
                case TdsType.Bit: t.MaxLength = 1; break;
                case TdsType.Int2: t.MaxLength = 2; break;
                case TdsType.Int4: case TdsType.Flt4: case TdsType.Money4: case TdsType.DateTim4: t.MaxLength = 4; break;
                case TdsType.Int8: case TdsType.Flt8: case TdsType.Money: case TdsType.DateTime: t.MaxLength = 8; break;
                // Types this reader does not know, such as sql_variant, UDT and table-valued
                // parameters, throw here, whereas SQL Server accepts them in a request.
                default: throw new NotSupportedException("TDS type 0x" + t.Type.ToString("X2") + " is not supported by the stand-in");
            }
            return t;
        }

        byte[] ReadPlp()
        {
            ulong total = (ulong)Long();
            if (total == ulong.MaxValue) return null;
            var ms = new MemoryStream();
            while (true) { int n = Int(); if (n == 0) break; ms.Write(b, Pos, n); Pos += n; }
            return ms.ToArray();
        }

        /// <summary>A value of the given type; DBNull for NULL.</summary>
        public object ReadValue(TypeInfo t)
        {
            switch (t.Type)
            {
                case TdsType.Int1: return (int)Byte();
                case TdsType.Bit: return Byte() != 0;
                case TdsType.Int2: return (int)(short)UShort();
                case TdsType.Int4: return Int();
                case TdsType.Int8: return Long();
                case TdsType.Flt4: return (double)BitConverter.ToSingle(Bytes(4), 0);
                case TdsType.Flt8: return BitConverter.ToDouble(Bytes(8), 0);
                case TdsType.DateTime: return ReadDateTime(8);
                case TdsType.Money: return ReadMoney(8);
            }
            if (t.Type == TdsType.NVarChar || t.Type == TdsType.NChar || t.Type == TdsType.BigVarChar || t.Type == TdsType.BigChar
                || t.Type == TdsType.BigVarBinary || t.Type == TdsType.BigBinary || t.Type == TdsType.Xml)
            {
                byte[] data;
                if (t.Plp) data = ReadPlp();
                else { int n = UShort(); data = n == 0xFFFF ? null : Bytes(n); }
                if (data == null) return DBNull.Value;
                if (t.Type == TdsType.NVarChar || t.Type == TdsType.NChar || t.Type == TdsType.Xml) return Pg(Encoding.Unicode.GetString(data));
                // varchar and char bytes are decoded with Encoding.Default whatever the collation
                // says, while SQL Server uses the code page of the value's collation.
                if (t.Type == TdsType.BigVarChar || t.Type == TdsType.BigChar) return Pg(Encoding.Default.GetString(data));
                return data;
            }
            if (t.Type == TdsType.Image || t.Type == TdsType.Text || t.Type == TdsType.NText)
            {
                int n = Int();
                if (n == -1) return DBNull.Value;
                var data = Bytes(n);
                if (t.Type == TdsType.Image) return data;
                return Pg(t.Type == TdsType.NText ? Encoding.Unicode.GetString(data) : Encoding.Default.GetString(data));
            }
            int len = Byte();
            if (len == 0) return DBNull.Value;
            switch (t.Type)
            {
                case TdsType.IntN:
                    switch (len) { case 1: return (int)Byte(); case 2: return (int)(short)UShort(); case 4: return Int(); default: return Long(); }
                case TdsType.BitN: return Byte() != 0;
                case TdsType.FltN: return len == 4 ? (double)BitConverter.ToSingle(Bytes(4), 0) : BitConverter.ToDouble(Bytes(8), 0);
                case TdsType.MoneyN: return ReadMoney(len);
                case TdsType.DateTimeN: return ReadDateTime(len);
                case TdsType.Guid: return new Guid(Bytes(16));
                case TdsType.DecimalN: case TdsType.NumericN: case TdsType.Decimal: case TdsType.Numeric:
                    {
                        bool positive = Byte() == 1;
                        var mag = Bytes(len - 1);
                        var m = new byte[16]; Buffer.BlockCopy(mag, 0, m, 0, Math.Min(16, mag.Length));
                        return new decimal(BitConverter.ToInt32(m, 0), BitConverter.ToInt32(m, 4), BitConverter.ToInt32(m, 8), !positive, t.Scale);
                    }
                case TdsType.DateN: { var x = Bytes(3); return new DateTime(1, 1, 1).AddDays(x[0] | x[1] << 8 | x[2] << 16); }
                case TdsType.TimeN: { var x = Bytes(len); return TimeSpan.FromTicks(ScaledTicks(x, 0, len, t.Scale)); }
                case TdsType.DateTime2N:
                    {
                        var x = Bytes(len); int tl = len - 3;
                        var date = new DateTime(1, 1, 1).AddDays(x[tl] | x[tl + 1] << 8 | x[tl + 2] << 16);
                        return date.AddTicks(ScaledTicks(x, 0, tl, t.Scale));
                    }
                case TdsType.DateTimeOffsetN:
                    {
                        var x = Bytes(len); int tl = len - 5;
                        var date = new DateTime(1, 1, 1).AddDays(x[tl] | x[tl + 1] << 8 | x[tl + 2] << 16).AddTicks(ScaledTicks(x, 0, tl, t.Scale));
                        short off = BitConverter.ToInt16(x, tl + 3);
                        // The offset is added to the UTC time and the sum is returned as a plain
                        // DateTime, so the offset itself is lost, while SQL Server keeps it as
                        // part of a datetimeoffset value.
                        return date.AddMinutes(off);
                    }
            }
            Pos += len;
            return DBNull.Value;
        }

        static long ScaledTicks(byte[] x, int start, int n, int scale)
        {
            long v = 0; for (int i = n - 1; i >= 0; i--) v = v << 8 | x[start + i];
            for (int i = scale; i < 7; i++) v *= 10;
            return v;
        }

        object ReadMoney(int len)
        {
            long v = len == 4 ? Int() : ((long)Int() << 32) | UInt();
            return v / 10000m;
        }

        object ReadDateTime(int len)
        {
            if (len == 4) { int days = UShort(); int mins = UShort(); return new DateTime(1900, 1, 1).AddDays(days).AddMinutes(mins); }
            int d = Int(); uint ticks = UInt();
            return new DateTime(1900, 1, 1).AddDays(d).AddMilliseconds(Math.Round(ticks * 10 / 3.0));
        }
    }

    /// <summary>Builds a response message out of tokens.</summary>
    class TdsWriter
    {
        public readonly MemoryStream Ms = new MemoryStream();
        public void Byte(byte v) => Ms.WriteByte(v);
        public void UShort(int v) { Ms.WriteByte((byte)v); Ms.WriteByte((byte)(v >> 8)); }
        public void Int(int v) { var x = BitConverter.GetBytes(v); Ms.Write(x, 0, 4); }
        public void Long(long v) { var x = BitConverter.GetBytes(v); Ms.Write(x, 0, 8); }
        public void Bytes(byte[] v) => Ms.Write(v, 0, v.Length);
        public void Unicode(string s) => Bytes(Encoding.Unicode.GetBytes(s ?? ""));
        public void BVarChar(string s) { s = s ?? ""; Byte((byte)s.Length); Unicode(s); }
        public void UsVarChar(string s) { s = s ?? ""; UShort(s.Length); Unicode(s); }
        public long Length => Ms.Length;

        /// <summary>A token with a two-byte length written after its body.</summary>
        public void LengthPrefixed(byte token, Action<TdsWriter> body)
        {
            var inner = new TdsWriter(); body(inner);
            Byte(token); UShort((int)inner.Length); Bytes(inner.Ms.ToArray());
        }

        public void EnvChange(byte type, string newValue, string oldValue) =>
            LengthPrefixed(0xE3, w => { w.Byte(type); w.BVarChar(newValue); w.BVarChar(oldValue); });

        public void EnvChangeBytes(byte type, byte[] newValue, byte[] oldValue) =>
            LengthPrefixed(0xE3, w => { w.Byte(type); w.Byte((byte)newValue.Length); w.Bytes(newValue); w.Byte((byte)oldValue.Length); w.Bytes(oldValue); });

        public void Message(bool error, int number, byte state, byte severity, string text, string server, string proc, int line) =>
            LengthPrefixed(error ? (byte)0xAA : (byte)0xAB, w =>
            {
                w.Int(number); w.Byte(state); w.Byte(severity); w.UsVarChar(text); w.BVarChar(server); w.BVarChar(proc); w.Int(line);
            });

        public const int DoneMore = 0x1, DoneError = 0x2, DoneCount = 0x10, DoneAttn = 0x20;
        /// <summary>curCmd: 0xC1 after a SELECT, else the kind of statement (SqlClient counts rows affected only for the others).</summary>
        public void Done(byte token, int status, long rows, int curCmd = 0xC1)
        {
            Byte(token); UShort(status); UShort(curCmd); Long(rows);
        }

        public void TypeInfo(TypeInfo t)
        {
            Byte(t.Type);
            switch (t.Type)
            {
                case TdsType.IntN: case TdsType.BitN: case TdsType.FltN: case TdsType.MoneyN: case TdsType.DateTimeN: case TdsType.Guid:
                    Byte((byte)t.MaxLength); break;
                // The length byte is always 17 here, while SQL Server announces 5, 9, 13 or 17
                // according to the precision; Value writes 17-byte bodies to match this.
                case TdsType.DecimalN: case TdsType.NumericN: Byte(17); Byte(t.Precision); Byte(t.Scale); break;
                case TdsType.DateN: break;
                case TdsType.TimeN: case TdsType.DateTime2N: case TdsType.DateTimeOffsetN: Byte(t.Scale); break;
                case TdsType.BigVarBinary: case TdsType.BigBinary: UShort(t.MaxLength); break;
                case TdsType.BigVarChar: case TdsType.BigChar: case TdsType.NVarChar: case TdsType.NChar:
                    UShort(t.MaxLength); Bytes(t.Collation ?? SqlServer.TypeInfo.DefaultCollation); break;
                // Fixed-length types such as int or float, and xml, text and the other types
                // without a case, throw here, while SQL Server can describe any of its column
                // types in metadata.
                default: throw new NotSupportedException("cannot write TDS type 0x" + t.Type.ToString("X2"));
            }
        }

        void Plp(byte[] data)
        {
            if (data == null) { Long(-1); return; }
            Long(data.Length);
            if (data.Length > 0) { Int(data.Length); Bytes(data); }
            Int(0);
        }

        /// <summary>Writes a value in the form the type information announces, converting it first.</summary>
        public void Value(TypeInfo t, object v)
        {
            bool isNull = v == null || v is DBNull;
            switch (t.Type)
            {
                case TdsType.NVarChar: case TdsType.NChar: case TdsType.BigVarChar: case TdsType.BigChar:
                case TdsType.BigVarBinary: case TdsType.BigBinary:
                    {
                        byte[] data = null;
                        if (!isNull)
                        {
                            if (t.Type == TdsType.BigVarBinary || t.Type == TdsType.BigBinary) data = v as byte[] ?? Encoding.UTF8.GetBytes(Text(v));
                            else if (t.Type == TdsType.BigVarChar || t.Type == TdsType.BigChar) data = Encoding.Default.GetBytes(Text(v).Replace('\uE000', '\0'));
                            else data = Encoding.Unicode.GetBytes(Text(v).Replace('\uE000', '\0'));
                        }
                        if (t.Plp) { Plp(data); return; }
                        if (data == null) { UShort(0xFFFF); return; }
                        if (data.Length > t.MaxLength) Array.Resize(ref data, t.MaxLength);
                        UShort(data.Length); Bytes(data); return;
                    }
            }
            if (isNull) { Byte(0); return; }
            switch (t.Type)
            {
                case TdsType.IntN:
                    {
                        long x = Convert.ToInt64(v is bool bb ? (bb ? 1 : 0) : v, CultureInfo.InvariantCulture);
                        Byte((byte)t.MaxLength);
                        switch (t.MaxLength) { case 1: Byte((byte)x); break; case 2: UShort((int)x); break; case 4: Int((int)x); break; default: Long(x); break; }
                        return;
                    }
                case TdsType.BitN:
                    Byte(1); Byte((byte)(ToBool(v) ? 1 : 0)); return;
                case TdsType.FltN:
                    {
                        double d = Convert.ToDouble(v, CultureInfo.InvariantCulture);
                        Byte((byte)t.MaxLength);
                        if (t.MaxLength == 4) Bytes(BitConverter.GetBytes((float)d)); else Bytes(BitConverter.GetBytes(d));
                        return;
                    }
                case TdsType.MoneyN:
                    {
                        long m = (long)decimal.Round(Convert.ToDecimal(v, CultureInfo.InvariantCulture) * 10000m);
                        Byte((byte)t.MaxLength);
                        if (t.MaxLength == 4) Int((int)m); else { Int((int)(m >> 32)); Int((int)m); }
                        return;
                    }
                case TdsType.DecimalN: case TdsType.NumericN:
                    {
                        // decimal.Round rounds a midpoint to even, so 2.125 at scale 2 gives 2.12,
                        // while SQL Server rounds it away from zero and gives 2.13.
                        decimal d = decimal.Round(Convert.ToDecimal(v, CultureInfo.InvariantCulture), Math.Min(t.Scale, (byte)28));
                        // Bring the value to the column's scale.
                        int[] bits = decimal.GetBits(d);
                        int scale = (bits[3] >> 16) & 0xFF;
                        var mag = new System.Numerics.BigInteger(new byte[] {
                            (byte)bits[0], (byte)(bits[0] >> 8), (byte)(bits[0] >> 16), (byte)(bits[0] >> 24),
                            (byte)bits[1], (byte)(bits[1] >> 8), (byte)(bits[1] >> 16), (byte)(bits[1] >> 24),
                            (byte)bits[2], (byte)(bits[2] >> 8), (byte)(bits[2] >> 16), (byte)(bits[2] >> 24), 0 });
                        mag *= System.Numerics.BigInteger.Pow(10, t.Scale - scale);
                        var raw = mag.ToByteArray(); var m16 = new byte[16];
                        Buffer.BlockCopy(raw, 0, m16, 0, Math.Min(16, raw.Length));
                        Byte(17); Byte((byte)(d < 0 ? 0 : 1)); Bytes(m16);
                        return;
                    }
                case TdsType.DateTimeN:
                    {
                        DateTime dt = ToDate(v);
                        var days = (dt.Date - new DateTime(1900, 1, 1)).Days;
                        if (t.MaxLength == 4) { Byte(4); UShort(days); UShort((int)dt.TimeOfDay.TotalMinutes); return; }
                        uint ticks = (uint)Math.Round(dt.TimeOfDay.Ticks / 10000.0 * 0.3);
                        Byte(8); Int(days); Int((int)ticks); return;
                    }
                case TdsType.DateN:
                    {
                        int days = (ToDate(v).Date - new DateTime(1, 1, 1)).Days;
                        Byte(3); Byte((byte)days); Byte((byte)(days >> 8)); Byte((byte)(days >> 16)); return;
                    }
                case TdsType.DateTime2N:
                    {
                        DateTime dt = ToDate(v);
                        int days = (dt.Date - new DateTime(1, 1, 1)).Days;
                        long ticks = dt.TimeOfDay.Ticks; for (int i = t.Scale; i < 7; i++) ticks /= 10;
                        int tl = t.Scale <= 2 ? 3 : t.Scale <= 4 ? 4 : 5;
                        Byte((byte)(tl + 3));
                        for (int i = 0; i < tl; i++) Byte((byte)(ticks >> (8 * i)));
                        Byte((byte)days); Byte((byte)(days >> 8)); Byte((byte)(days >> 16)); return;
                    }
                case TdsType.Guid:
                    Byte(16); Bytes(v is Guid g ? g.ToByteArray() : Guid.Parse(Text(v)).ToByteArray()); return;
            }
            throw new NotSupportedException("cannot write a value of TDS type 0x" + t.Type.ToString("X2"));
        }

        static bool ToBool(object v)
        {
            if (v is bool b) return b;
            if (v is string s) { s = s.Trim(); return s == "1" || s.Equals("true", StringComparison.OrdinalIgnoreCase) || s.Equals("t", StringComparison.OrdinalIgnoreCase); }
            return Convert.ToDecimal(v, CultureInfo.InvariantCulture) != 0;
        }

        static DateTime ToDate(object v)
        {
            if (v is DateTime d) return d;
            if (v is DateTimeOffset o) return o.LocalDateTime;
            return DateTime.Parse(Text(v), CultureInfo.InvariantCulture);
        }

        /// <summary>Text of a value the way SQL Server converts it to a string.</summary>
        public static string Text(object v)
        {
            switch (v)
            {
                case null: return null;
                case string s: return s;
                case bool b: return b ? "1" : "0";
                // SQL Server's default conversion of a datetime to text gives the form with the
                // month's name and AM or PM; this gives the yyyy-MM-dd HH:mm:ss.fff form instead.
                case DateTime d: return d.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture);
                case byte[] bytes: return Encoding.UTF8.GetString(bytes);
                case IFormattable f: return f.ToString(null, CultureInfo.InvariantCulture);
                default: return v.ToString();
            }
        }
    }

    /// <summary>Packet framing over one TCP connection.</summary>
    class TdsStream
    {
        readonly NetworkStream s;
        public int PacketSize = 4096;
        public TdsStream(NetworkStream stream) { s = stream; }

        void ReadExact(byte[] buf, int off, int n)
        {
            while (n > 0) { int r = s.Read(buf, off, n); if (r <= 0) throw new EndOfStreamException(); off += r; n -= r; }
        }

        /// <summary>One whole message (all its packets); null when the client has gone.</summary>
        public byte[] ReadMessage(out byte type, out byte status)
        {
            var ms = new MemoryStream(); var h = new byte[8]; type = 0; status = 0;
            try
            {
                while (true)
                {
                    ReadExact(h, 0, 8);
                    type = h[0]; status |= h[1];
                    int len = h[2] << 8 | h[3];
                    var body = new byte[len - 8];
                    ReadExact(body, 0, body.Length);
                    ms.Write(body, 0, body.Length);
                    if ((h[1] & 1) != 0) break;
                }
            }
            catch (IOException) { return null; }
            catch (ObjectDisposedException) { return null; }
            return ms.ToArray();
        }

        public void WriteMessage(byte type, byte[] data)
        {
            int max = PacketSize - 8, off = 0; byte id = 1;
            do
            {
                int n = Math.Min(max, data.Length - off);
                bool last = off + n >= data.Length;
                var p = new byte[n + 8];
                p[0] = type; p[1] = (byte)(last ? 1 : 0); p[2] = (byte)((n + 8) >> 8); p[3] = (byte)(n + 8);
                // Bytes 4 and 5 carry a fixed SPID of 0x33 on every connection, where SQL Server
                // puts the session's own process id.
                p[4] = 0; p[5] = 0x33; p[6] = id++; p[7] = 0;
                Buffer.BlockCopy(data, off, p, 8, n);
                s.Write(p, 0, p.Length);
                off += n;
            } while (off < data.Length);
            s.Flush();
        }
    }
}
