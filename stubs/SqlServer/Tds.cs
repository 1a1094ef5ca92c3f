// Stands in for Microsoft SQL Server: the TDS 7.4 wire format (packets, tokens, type encodings).
using System;
using System.Collections.Generic;
using System.IO;
using System.Net.Sockets;
using System.Text;

namespace PhxSqlServer
{
    // Reads whole TDS messages and writes packets of the negotiated size.
    public class TdsStream
    {
        readonly Stream oNet;
        public int iPacketSize = 4096;
        public TdsStream(Stream s) { oNet = s; }

        void ReadExact(byte[] b, int n)
        {
            int i = 0;
            while (i < n) { int r = oNet.Read(b, i, n - i); if (r <= 0) throw new EndOfStreamException(); i += r; }
        }

        // Returns the message type and its payload (all packets joined), or -1 at end of stream.
        public int ReadMessage(out byte[] aPayload, out int iStatus)
        {
            iStatus = 0;
            MemoryStream ms = new MemoryStream();
            byte[] h = new byte[8];
            int iType = -1;
            while (true)
            {
                try { ReadExact(h, 8); } catch (EndOfStreamException) { aPayload = null; return -1; } catch (IOException) { aPayload = null; return -1; }
                iType = h[0];
                if (ms.Length == 0) iStatus = h[1];
                int iLen = (h[2] << 8) | h[3];
                byte[] b = new byte[iLen - 8];
                ReadExact(b, b.Length);
                ms.Write(b, 0, b.Length);
                if ((h[1] & 1) != 0) break;
            }
            aPayload = ms.ToArray();
            return iType;
        }

        public void WriteMessage(byte iType, byte[] aData)
        {
            int iMax = iPacketSize - 8, iPos = 0, iId = 1;
            do
            {
                int n = Math.Min(iMax, aData.Length - iPos);
                bool bLast = iPos + n >= aData.Length;
                byte[] p = new byte[n + 8];
                p[0] = iType; p[1] = (byte)(bLast ? 1 : 0);
                // Header bytes 4 and 5, the SPID, stay zero here. SQL Server fills them with the
                // session's id in every packet it sends.
                p[2] = (byte)((n + 8) >> 8); p[3] = (byte)(n + 8); p[6] = (byte)iId++;
                Buffer.BlockCopy(aData, iPos, p, 8, n);
                oNet.Write(p, 0, p.Length);
                iPos += n;
            } while (iPos < aData.Length);
            oNet.Flush();
        }
    }

    // Little-endian reader over a message payload.
    public class TdsReader
    {
        public byte[] a; public int i;
        public TdsReader(byte[] b, int iPos = 0) { a = b; i = iPos; }
        public byte U8() { return a[i++]; }
        public ushort U16() { ushort v = BitConverter.ToUInt16(a, i); i += 2; return v; }
        public int I32() { int v = BitConverter.ToInt32(a, i); i += 4; return v; }
        public long I64() { long v = BitConverter.ToInt64(a, i); i += 8; return v; }
        public byte[] Bytes(int n) { byte[] b = new byte[n]; Buffer.BlockCopy(a, i, b, 0, n); i += n; return b; }
        public string Ucs2(int iChars) { string s = Encoding.Unicode.GetString(a, i, iChars * 2); i += iChars * 2; return s; }
        public string BVarChar() { return Ucs2(U8()); }
        public bool Eof { get { return i >= a.Length; } }
        public void SkipAllHeaders() { if (a.Length - i >= 4) { int n = BitConverter.ToInt32(a, i); if (n >= 4 && n <= a.Length - i) i += n; } }

        // Reads a partially length-prefixed value; null when PLP_NULL.
        public byte[] Plp()
        {
            ulong iTotal = BitConverter.ToUInt64(a, i); i += 8;
            if (iTotal == ulong.MaxValue) return null;
            MemoryStream ms = new MemoryStream();
            while (true) { int n = I32(); if (n == 0) break; ms.Write(a, i, n); i += n; }
            return ms.ToArray();
        }
    }

    // SQL Server type of a column or parameter, as TDS describes it.
    public class TdsType
    {
        public byte iType;      // TDS type token
        public int iMaxLen;     // bytes (0xFFFF = MAX for variable types)
        public byte iPrec, iScale;
        public string sName = "";
        public bool bNullable = true, bIdentity, bKey, bExpression = true, bHidden;
        public int iTable;      // 1-based index into the TABNAME list, 0 none
        public string sBaseColumn;
        public ushort iUserType;
        // Non-nullable int/bit/float/money/datetime go as SQL Server's fixed-length types (no length prefix).
        public bool IsFixed { get { return !bNullable && (iType == 0x26 || iType == 0x68 || iType == 0x6D || iType == 0x6E || iType == 0x6F); } }
        public byte FixedToken
        {
            get
            {
                switch (iType)
                {
                    case 0x26: return iMaxLen == 1 ? (byte)0x30 : iMaxLen == 2 ? (byte)0x34 : iMaxLen == 4 ? (byte)0x38 : (byte)0x7F;
                    case 0x68: return 0x32;
                    case 0x6D: return iMaxLen == 4 ? (byte)0x3B : (byte)0x3E;
                    case 0x6E: return 0x3C;
                    default: return 0x3D;
                }
            }
        }
        public bool IsMax { get { return iMaxLen == 0xFFFF && (iType == 0xE7 || iType == 0xA5 || iType == 0xA7); } }

        public static TdsType Int(int n) { return new TdsType { iType = 0x26, iMaxLen = n }; }
        public static TdsType NVarChar(int iChars) { return new TdsType { iType = 0xE7, iMaxLen = iChars < 0 || iChars > 4000 ? 0xFFFF : Math.Max(1, iChars) * 2 }; }
        public static TdsType VarBinary(int n) { return new TdsType { iType = 0xA5, iMaxLen = n < 0 || n > 8000 ? 0xFFFF : Math.Max(1, n) }; }
        public static TdsType Bit() { return new TdsType { iType = 0x68, iMaxLen = 1 }; }
        public static TdsType Float() { return new TdsType { iType = 0x6D, iMaxLen = 8 }; }
        public static TdsType Real() { return new TdsType { iType = 0x6D, iMaxLen = 4 }; }
        /// <summary>
        /// Decimals always go with length 17 and a 16-byte magnitude. SQL Server sizes them by
        /// precision: 5 bytes up to precision 9, 9 up to 19, 13 up to 28 and 17 beyond.
        /// </summary>
        public static TdsType Decimal(int p, int s) { return new TdsType { iType = 0x6A, iMaxLen = 17, iPrec = (byte)p, iScale = (byte)s }; }
        public static TdsType Money() { return new TdsType { iType = 0x6E, iMaxLen = 8 }; }
        public static TdsType DateTime() { return new TdsType { iType = 0x6F, iMaxLen = 8 }; }
        public static TdsType Date() { return new TdsType { iType = 0x28 }; }
        /// <summary>
        /// Time always has scale 7 here and is written as five bytes of 100-nanosecond ticks. SQL
        /// Server time columns can have any scale from 0 to 7, and their length follows that scale.
        /// </summary>
        public static TdsType Time() { return new TdsType { iType = 0x29, iScale = 7 }; }
        public static TdsType Guid() { return new TdsType { iType = 0x24, iMaxLen = 16 }; }
    }

    // Builds a response message token by token.
    public class TdsWriter
    {
        public MemoryStream ms = new MemoryStream();
        public static readonly byte[] aCollation = { 0x09, 0x04, 0xD0, 0x00, 0x34 }; // SQL_Latin1_General_CP1_CI_AS
        static readonly System.DateTime dt1900 = new System.DateTime(1900, 1, 1);

        public void U8(int v) { ms.WriteByte((byte)v); }
        public void U16(int v) { U8(v); U8(v >> 8); }
        public void I32(int v) { U16(v); U16(v >> 16); }
        public void I64(long v) { I32((int)v); I32((int)(v >> 32)); }
        public void Raw(byte[] b) { ms.Write(b, 0, b.Length); }
        public void BVarChar(string s) { s = s ?? ""; U8(s.Length); Raw(Encoding.Unicode.GetBytes(s)); }
        public void UsVarChar(string s) { s = s ?? ""; U16(s.Length); Raw(Encoding.Unicode.GetBytes(s)); }
        public byte[] ToArray() { return ms.ToArray(); }
        public long Length { get { return ms.Length; } }

        // A token with a USHORT length before its body.
        public void Token(byte iToken, Action<TdsWriter> fBody)
        {
            TdsWriter w = new TdsWriter(); fBody(w);
            U8(iToken); U16((int)w.Length); Raw(w.ToArray());
        }

        public void EnvChange(int iKind, string sNew, string sOld)
        {
            Token(0xE3, w => { w.U8(iKind); w.BVarChar(sNew); w.BVarChar(sOld); });
        }

        public void EnvChangeBytes(int iKind, byte[] aNew, byte[] aOld)
        {
            Token(0xE3, w => { w.U8(iKind); w.U8(aNew.Length); w.Raw(aNew); w.U8(aOld.Length); w.Raw(aOld); });
        }

        public void Message(bool bError, int iNumber, int iClass, string sText, string sProc = "", int iLine = 1, int iState = 1)
        {
            Token((byte)(bError ? 0xAA : 0xAB), w =>
            {
                w.I32(iNumber); w.U8(iState); w.U8(iClass); w.UsVarChar(sText);
                w.BVarChar(Program.sServerName); w.BVarChar(sProc); w.I32(iLine);
            });
        }

        public void Done(byte iToken, int iStatus, int iCurCmd, long iRows)
        {
            U8(iToken); U16(iStatus); U16(iCurCmd); I64(iRows);
        }

        public void TypeInfo(TdsType t)
        {
            if (t.IsFixed) { U8(t.FixedToken); return; }
            U8(t.iType);
            switch (t.iType)
            {
                case 0x26: case 0x68: case 0x6D: case 0x6E: case 0x6F: case 0x24: U8(t.iMaxLen); break;
                case 0x6A: case 0x6C: U8(t.iMaxLen); U8(t.iPrec); U8(t.iScale); break;
                case 0x28: break;
                case 0x29: case 0x2A: U8(t.iScale); break;
                case 0xE7: case 0xA7: case 0xEF: case 0xAF: U16(t.iMaxLen); Raw(aCollation); break;
                case 0xA5: case 0xAD: U16(t.iMaxLen); break;
                default: throw new NotSupportedException("type " + t.iType);
            }
        }

        public void ColMetadata(IList<TdsType> aCols)
        {
            U8(0x81); U16(aCols.Count);
            foreach (TdsType t in aCols)
            {
                I32(t.iUserType);
                int iFlags = (t.bNullable ? 1 : 0) | (t.bIdentity ? 0x10 : 0) | (t.bExpression ? 0 : 0x08) | (t.bHidden ? 0x2000 : 0) | (t.bKey ? 0x4000 : 0);
                U16(iFlags);
                TypeInfo(t);
                BVarChar(t.sName);
            }
        }

        // TABNAME and COLINFO tokens for browse-mode (key-info) queries.
        public void BrowseInfo(IList<string> aTables, IList<TdsType> aCols)
        {
            Token(0xA4, w => { foreach (string s in aTables) { string[] a = s.Split('.'); w.U8((byte)a.Length); foreach (string p in a) w.UsVarChar(p); } });
            Token(0xA5, w =>
            {
                for (int i = 0; i < aCols.Count; i++)
                {
                    TdsType t = aCols[i];
                    bool bDiff = t.iTable > 0 && t.sBaseColumn != null && t.sBaseColumn != t.sName;
                    w.U8(i + 1); w.U8(t.iTable);
                    w.U8((t.iTable == 0 ? 0x04 : 0) | (t.bKey ? 0x08 : 0) | (t.bHidden ? 0x10 : 0) | (bDiff ? 0x20 : 0));
                    if (bDiff) w.BVarChar(t.sBaseColumn);
                }
            });
        }

        public void Row(IList<TdsType> aCols, object[] aValues)
        {
            bool bNulls = false;
            foreach (object o in aValues) if (o == null || o is DBNull) bNulls = true;
            if (bNulls && aValues.Length > 0)
            {
                U8(0xD2);
                byte[] aMap = new byte[(aValues.Length + 7) / 8];
                for (int i = 0; i < aValues.Length; i++) if (aValues[i] == null || aValues[i] is DBNull) aMap[i / 8] |= (byte)(1 << (i % 8));
                Raw(aMap);
                for (int i = 0; i < aValues.Length; i++) if (!(aValues[i] == null || aValues[i] is DBNull)) Value(aCols[i], aValues[i]);
            }
            else
            {
                U8(0xD1);
                for (int i = 0; i < aValues.Length; i++) Value(aCols[i], aValues[i]);
            }
        }

        static long Ticks300(System.DateTime d) { return (long)Math.Round(d.TimeOfDay.Ticks / (TimeSpan.TicksPerSecond / 300.0)); }

        // Writes one value in the column's type (the length prefix included).
        public void Value(TdsType t, object o)
        {
            bool bNull = o == null || o is DBNull;
            if (t.IsFixed)
            {
                TdsWriter x = new TdsWriter();
                x.Value(new TdsType { iType = t.iType, iMaxLen = t.iMaxLen }, o);
                byte[] b = x.ToArray();
                ms.Write(b, 1, b.Length - 1);
                return;
            }
            switch (t.iType)
            {
                case 0x26:
                    if (bNull) { U8(0); break; }
                    long v = Convert.ToInt64(o);
                    U8(t.iMaxLen);
                    if (t.iMaxLen == 1) U8((int)v); else if (t.iMaxLen == 2) U16((int)v); else if (t.iMaxLen == 4) I32((int)v); else I64(v);
                    break;
                case 0x68:
                    if (bNull) { U8(0); break; }
                    U8(1); U8(Convert.ToBoolean(o) ? 1 : 0); break;
                case 0x6D:
                    if (bNull) { U8(0); break; }
                    if (t.iMaxLen == 4) { U8(4); Raw(BitConverter.GetBytes(Convert.ToSingle(o))); }
                    else { U8(8); Raw(BitConverter.GetBytes(Convert.ToDouble(o))); }
                    break;
                case 0x6E:
                    if (bNull) { U8(0); break; }
                    long m = (long)Math.Round(Convert.ToDecimal(o) * 10000m);
                    U8(8); I32((int)(m >> 32)); I32((int)m); break;
                case 0x6A: case 0x6C:
                    {
                        if (bNull) { U8(0); break; }
                        decimal d = Math.Round(Convert.ToDecimal(o), t.iScale);
                        System.Numerics.BigInteger bi = System.Numerics.BigInteger.Parse(Math.Abs(d).ToString("F" + t.iScale, System.Globalization.CultureInfo.InvariantCulture).Replace(".", ""));
                        U8(17); U8(d < 0 ? 0 : 1);
                        byte[] b = bi.ToByteArray();
                        byte[] b16 = new byte[16]; Buffer.BlockCopy(b, 0, b16, 0, Math.Min(16, b.Length)); Raw(b16);
                        break;
                    }
                case 0x6F:
                    {
                        if (bNull) { U8(0); break; }
                        System.DateTime d = ToDateTime(o);
                        long iTicks = Ticks300(d); int iDays = (int)(d.Date - dt1900).TotalDays;
                        if (iTicks >= 300L * 86400) { iTicks = 0; iDays++; }
                        U8(8); I32(iDays); I32((int)iTicks); break;
                    }
                case 0x28:
                    {
                        if (bNull) { U8(0); break; }
                        int iDays = (int)(ToDateTime(o).Date - System.DateTime.MinValue).TotalDays;
                        U8(3); U8(iDays); U8(iDays >> 8); U8(iDays >> 16); break;
                    }
                case 0x29:
                    {
                        if (bNull) { U8(0); break; }
                        long iT = o is TimeSpan ts ? ts.Ticks : ToDateTime(o).TimeOfDay.Ticks;
                        U8(5); for (int i = 0; i < 5; i++) U8((int)(iT >> (8 * i))); break;
                    }
                case 0x24:
                    if (bNull) { U8(0); break; }
                    U8(16); Raw((o is Guid g ? g : new Guid(o.ToString())).ToByteArray()); break;
                case 0xE7: case 0xA5:
                    {
                        byte[] b = bNull ? null : t.iType == 0xA5 ? (byte[])o : Encoding.Unicode.GetBytes(Convert.ToString(o, System.Globalization.CultureInfo.InvariantCulture));
                        if (t.IsMax)
                        {
                            if (b == null) { I64(-1); break; }
                            I64(b.Length); if (b.Length > 0) { I32(b.Length); Raw(b); } I32(0);
                        }
                        else if (b == null) U16(0xFFFF);
                        else { U16(b.Length); Raw(b); }
                        break;
                    }
                default: throw new NotSupportedException("type " + t.iType);
            }
        }

        public static System.DateTime ToDateTime(object o)
        {
            if (o is System.DateTime d) return d;
            if (o is DateOnly od) return od.ToDateTime(TimeOnly.MinValue);
            if (o is DateTimeOffset dto) return dto.LocalDateTime;
            return Convert.ToDateTime(o, System.Globalization.CultureInfo.InvariantCulture);
        }
    }
}
