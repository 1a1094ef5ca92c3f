// Stands in for Microsoft SQL Server: RPC parameter values as SqlClient sends them (TYPE_INFO + value).
using System;
using System.Globalization;
using System.Text;

namespace PhxSqlServer
{
    public static class TdsParam
    {
        static readonly DateTime dt1900 = new DateTime(1900, 1, 1);

        public static object Read(TdsReader r, out TdsType t)
        {
            t = new TdsType { iType = r.U8() };
            switch (t.iType)
            {
                case 0x26: case 0x68: case 0x6D: case 0x6E: case 0x6F: case 0x24:
                    {
                        t.iMaxLen = r.U8();
                        int n = r.U8();
                        if (n == 0) return null;
                        byte[] b = r.Bytes(n);
                        switch (t.iType)
                        {
                            case 0x26: return n == 1 ? (object)b[0] : n == 2 ? BitConverter.ToInt16(b, 0) : n == 4 ? BitConverter.ToInt32(b, 0) : (object)BitConverter.ToInt64(b, 0);
                            case 0x68: return b[0] != 0;
                            case 0x6D: return n == 4 ? (double)BitConverter.ToSingle(b, 0) : BitConverter.ToDouble(b, 0);
                            case 0x6E: return n == 4 ? BitConverter.ToInt32(b, 0) / 10000m : (((long)BitConverter.ToInt32(b, 0) << 32) | BitConverter.ToUInt32(b, 4)) / 10000m;
                            case 0x6F:
                                if (n == 4) return dt1900.AddDays(BitConverter.ToUInt16(b, 0)).AddMinutes(BitConverter.ToUInt16(b, 2));
                                return dt1900.AddDays(BitConverter.ToInt32(b, 0)).AddMilliseconds(Math.Round(BitConverter.ToInt32(b, 4) * 10 / 3.0));
                            default: return new Guid(b);
                        }
                    }
                case 0x6A: case 0x6C:
                    {
                        t.iMaxLen = r.U8(); t.iPrec = r.U8(); t.iScale = r.U8();
                        int n = r.U8();
                        if (n == 0) return null;
                        bool bPos = r.U8() == 1;
                        byte[] b = r.Bytes(n - 1);
                        byte[] b2 = new byte[b.Length + 1]; Buffer.BlockCopy(b, 0, b2, 0, b.Length);
                        decimal d = (decimal)new System.Numerics.BigInteger(b2);
                        for (int i = 0; i < t.iScale; i++) d /= 10;
                        return bPos ? d : -d;
                    }
                case 0x28:
                    {
                        int n = r.U8();
                        if (n == 0) return null;
                        return DateTime.MinValue.AddDays(r.U8() | (r.U8() << 8) | (r.U8() << 16));
                    }
                case 0x29: case 0x2A: case 0x2B:
                    {
                        t.iScale = r.U8();
                        int n = r.U8();
                        if (n == 0) return null;
                        int iTimeLen = t.iScale <= 2 ? 3 : t.iScale <= 4 ? 4 : 5;
                        long iT = 0;
                        for (int i = 0; i < iTimeLen; i++) iT |= (long)r.U8() << (8 * i);
                        for (int i = t.iScale; i < 7; i++) iT *= 10;
                        if (t.iType == 0x29) return new TimeSpan(iT);
                        DateTime d = DateTime.MinValue.AddDays(r.U8() | (r.U8() << 8) | (r.U8() << 16)).AddTicks(iT);
                        // The offset is folded into the value and then dropped, and date,
                        // datetime2 and datetimeoffset are retyped as datetime, while SQL Server
                        // keeps the declared type and a datetimeoffset keeps its offset.
                        if (t.iType == 0x2B) { short iOff = (short)r.U16(); d = d.AddMinutes(iOff); }
                        t.iType = 0x6F; t.iMaxLen = 8;
                        return d;
                    }
                case 0xE7: case 0xA7: case 0xEF: case 0xAF: case 0xA5: case 0xAD:
                    {
                        t.iMaxLen = r.U16();
                        bool bText = t.iType != 0xA5 && t.iType != 0xAD;
                        // The five collation bytes are skipped, so varchar and char text is read
                        // as Latin-1 whatever the collation, while SQL Server uses the code page
                        // of the collation sent with the value.
                        if (bText) r.Bytes(5);
                        byte[] b;
                        if (t.iMaxLen == 0xFFFF) b = r.Plp();
                        else { int n = r.U16(); b = n == 0xFFFF ? null : r.Bytes(n); }
                        if (t.iType == 0xAD) t.iType = 0xA5;
                        if (!bText) return b;
                        string s = b == null ? null : t.iType == 0xE7 || t.iType == 0xEF ? Encoding.Unicode.GetString(b) : Encoding.Latin1.GetString(b);
                        // Non-Unicode and text parameters are retyped as nvarchar here, unlike SQL
                        // Server, which keeps each parameter's declared type.
                        if (t.iType != 0xE7) { t.iType = 0xE7; t.iMaxLen = t.iMaxLen == 0xFFFF ? 0xFFFF : Math.Min(8000, t.iMaxLen * 2); }
                        return s;
                    }
                case 0x23: case 0x63: case 0x22:
                    {
                        t.iMaxLen = r.I32();
                        if (t.iType != 0x22) r.Bytes(5);
                        int n = r.I32();
                        byte[] b = n == -1 ? null : r.Bytes(n);
                        bool bBin = t.iType == 0x22;
                        object o = b == null ? null : bBin ? b : t.iType == 0x63 ? Encoding.Unicode.GetString(b) : (object)Encoding.Latin1.GetString(b);
                        t.iType = bBin ? (byte)0xA5 : (byte)0xE7; t.iMaxLen = 0xFFFF;
                        return o;
                    }
                case 0xF1:
                    {
                        if (r.U8() != 0) { r.BVarChar(); r.BVarChar(); r.Ucs2(r.U16()); }
                        byte[] b = r.Plp();
                        t.iType = 0xE7; t.iMaxLen = 0xFFFF;
                        return b == null ? null : Encoding.Unicode.GetString(b);
                    }
                default: throw new SqlError(8016, "The incoming TDS RPC protocol stream is incorrect: type 0x" + t.iType.ToString("X2") + " is not supported.");
            }
        }

        // Makes a value fit the declared type of an output parameter.
        public static object Coerce(object o, TdsType t)
        {
            if (o == null || o is DBNull) return null;
            try
            {
                switch (t.iType)
                {
                    case 0x26: return Convert.ToInt64(o, CultureInfo.InvariantCulture);
                    case 0x68: return o is string s ? s == "1" || s.Equals("true", StringComparison.OrdinalIgnoreCase) : Convert.ToBoolean(o);
                    case 0x6D: return Convert.ToDouble(o, CultureInfo.InvariantCulture);
                    case 0x6E: case 0x6A: case 0x6C: return Convert.ToDecimal(o, CultureInfo.InvariantCulture);
                    case 0x6F: case 0x28: return TdsWriter.ToDateTime(o);
                    case 0x24: return o is Guid ? o : new Guid(o.ToString());
                    case 0xA5: return o as byte[];
                    case 0xE7:
                        string sVal = o is DateTime d ? d.ToString("yyyy-MM-dd HH:mm:ss.fff") : Convert.ToString(o, CultureInfo.InvariantCulture);
                        return t.iMaxLen != 0xFFFF && sVal.Length > t.iMaxLen / 2 ? sVal.Substring(0, t.iMaxLen / 2) : sVal;
                }
            }
            catch (FormatException) { }
            // A value that fails to parse is returned unconverted, where SQL Server raises a
            // conversion error.
            return o;
        }
    }
}
