// Stands in for Microsoft SQL Server: "insert bulk" and the BULK LOAD message of SqlBulkCopy (COLMETADATA and ROW
// tokens from the client), stored with multi-row INSERTs.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using Microsoft.SqlServer.TransactSql.ScriptDom;

namespace PhxSqlServer
{
    public partial class Session
    {
        string sBulkTable;

        // "insert bulk T (columns)": the rows follow in a BULK LOAD message.
        void InsertBulk(InsertBulkStatement ib, Exec c)
        {
            sBulkTable = T(c).Name(ib.To);
            Done(c, 0, 0, 0);
        }

        void BulkLoad(byte[] a)
        {
            long iRows = 0;
            try
            {
                if (sBulkTable == null) throw new SqlError(4860, "Bulk load: no insert bulk statement came first.");
                TdsReader r = new TdsReader(a);
                if (r.U8() != 0x81) throw new SqlError(4804, "The bulk load data stream is incorrect.");
                int n = r.U16();
                List<TdsType> aTypes = new List<TdsType>();
                List<string> aCols = new List<string>();
                for (int i = 0; i < n; i++)
                {
                    r.I32(); r.U16();
                    TdsType t = new TdsType { iType = r.U8() };
                    switch (t.iType)
                    {
                        case 0x26: case 0x68: case 0x6D: case 0x6E: case 0x6F: case 0x24: t.iMaxLen = r.U8(); break;
                        case 0x6A: case 0x6C: t.iMaxLen = r.U8(); t.iPrec = r.U8(); t.iScale = r.U8(); break;
                        case 0x29: case 0x2A: case 0x2B: t.iScale = r.U8(); break;
                        case 0xE7: case 0xA7: case 0xEF: case 0xAF: t.iMaxLen = r.U16(); r.Bytes(5); break;
                        case 0xA5: case 0xAD: t.iMaxLen = r.U16(); break;
                        case 0x63: case 0x23: case 0x22:
                            r.I32(); if (t.iType != 0x22) r.Bytes(5);
                            for (int k = r.U8(); k > 0; k--) r.Ucs2(r.U16());
                            break;
                    }
                    aTypes.Add(t);
                    aCols.Add(Translator.Q(r.BVarChar()));
                }
                List<string> aValues = new List<string>();
                while (!r.Eof && r.a[r.i] == 0xD1)
                {
                    r.U8();
                    aValues.Add("(" + string.Join(", ", aTypes.Select(t => Translator.Literal(BulkValue(r, t)))) + ")");
                }
                // The rows go in as plain INSERTs of up to 500 rows each, so the table's triggers
                // fire and its constraints are checked, where SQL Server's insert bulk skips both
                // unless CHECK_CONSTRAINTS or FIRE_TRIGGERS is given.
                for (int i = 0; i < aValues.Count; i += 500)
                    iRows += NonQuery("INSERT INTO " + sBulkTable + " (" + string.Join(", ", aCols) + ") VALUES " + string.Join(", ", aValues.Skip(i).Take(500)));
                w.Done(0xFD, 0x10, 0, iRows);
            }
            catch (Exception ex) { ReportError(ex); w.Done(0xFD, 2, 0, 0); }
            sBulkTable = null;
        }

        // One value of a ROW token in the column's type.
        static object BulkValue(TdsReader r, TdsType t)
        {
            int n;
            switch (t.iType)
            {
                case 0x30: return r.U8();
                case 0x32: return r.U8() != 0;
                case 0x34: return (short)r.U16();
                case 0x38: return r.I32();
                case 0x7F: return r.I64();
                case 0x3B: return (double)BitConverter.ToSingle(r.Bytes(4), 0);
                case 0x3E: return BitConverter.ToDouble(r.Bytes(8), 0);
                case 0x7A: return r.I32() / 10000m;
                case 0x3C: { long hi = r.I32(); uint lo = (uint)r.I32(); return ((hi << 32) | lo) / 10000m; }
                case 0x3A: { int d = r.U16(), m = r.U16(); return new DateTime(1900, 1, 1).AddDays(d).AddMinutes(m); }
                case 0x3D: { int d = r.I32(), k = r.I32(); return new DateTime(1900, 1, 1).AddDays(d).AddMilliseconds(Math.Round(k * 10 / 3.0)); }
                case 0x63: case 0x23: case 0x22:
                    if ((n = r.U8()) == 0) return null;
                    r.Bytes(n + 8);
                    byte[] b = r.Bytes(r.I32());
                    return t.iType == 0x22 ? b : t.iType == 0x63 ? Encoding.Unicode.GetString(b) : (object)Encoding.Latin1.GetString(b);
                case 0xE7: case 0xA7: case 0xEF: case 0xAF: case 0xA5: case 0xAD:
                    {
                        byte[] v;
                        if (t.iMaxLen == 0xFFFF) v = r.Plp();
                        else { n = r.U16(); v = n == 0xFFFF ? null : r.Bytes(n); }
                        if (v == null || t.iType == 0xA5 || t.iType == 0xAD) return v;
                        return t.iType == 0xE7 || t.iType == 0xEF ? Encoding.Unicode.GetString(v) : Encoding.Latin1.GetString(v);
                    }
            }
            // The nullable types are read as an RPC parameter's value: a TYPE_INFO made from the metadata, then the value.
            TdsWriter x = new TdsWriter();
            x.U8(t.iType);
            switch (t.iType)
            {
                case 0x26: case 0x68: case 0x6D: case 0x6E: case 0x6F: case 0x24: x.U8(t.iMaxLen); break;
                case 0x6A: case 0x6C: x.U8(t.iMaxLen); x.U8(t.iPrec); x.U8(t.iScale); break;
                case 0x29: case 0x2A: case 0x2B: x.U8(t.iScale); break;
            }
            n = r.a[r.i];
            x.Raw(r.Bytes(n + 1));
            return TdsParam.Read(new TdsReader(x.ToArray()), out _);
        }
    }
}
