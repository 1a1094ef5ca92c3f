// Stands in for Microsoft SQL Server: PostgreSQL result sets sent as SQL Server types them (COLMETADATA with
// T-SQL names, types, identity and keys; TABNAME/COLINFO in browse mode; ROW/NBCROW; DONE with row counts).
using System;
using System.Collections.Generic;
using System.Linq;
using Npgsql;
using Npgsql.Schema;

namespace PhxSqlServer
{
    public partial class Session
    {
        class ResultSet
        {
            public List<NpgsqlDbColumn> aCols;
            public List<object[]> aRows = new List<object[]>();
        }

        public void Query(string sSql, Dictionary<string, string> aNames, Exec c)
        {
            List<ResultSet> aSets = new List<ResultSet>();
            using (NpgsqlCommand cmd = new NpgsqlCommand(sSql, pg))
                PgRun(() =>
                {
                    using (NpgsqlDataReader r = cmd.ExecuteReader())
                        do
                        {
                            if (r.FieldCount == 0) continue;
                            ResultSet rs = new ResultSet { aCols = r.GetColumnSchema().ToList() };
                            while (r.Read())
                            {
                                object[] a = new object[r.FieldCount];
                                for (int i = 0; i < a.Length; i++)
                                {
                                    if (r.IsDBNull(i)) { a[i] = null; continue; }
                                    try { a[i] = r.GetValue(i); }
                                    catch (Exception) { a[i] = r.GetFieldValue<string>(i); }
                                }
                                rs.aRows.Add(a);
                            }
                            aSets.Add(rs);
                        } while (r.NextResult());
                    return 0;
                }, sSql);
            foreach (ResultSet rs in aSets) Send(rs, aNames, c);
        }

        void Send(ResultSet rs, Dictionary<string, string> aNames, Exec c)
        {
            var aInfo = Catalog.Columns(pg, rs.aCols.Where(k => k.TableOID != 0).Select(k => k.TableOID));
            List<TdsType> aTypes = new List<TdsType>();
            List<string> aTables = new List<string>();
            for (int i = 0; i < rs.aCols.Count; i++)
            {
                NpgsqlDbColumn k = rs.aCols[i];
                Catalog.ColumnInfo ci = null;
                if (k.TableOID != 0 && k.ColumnAttributeNumber.HasValue) aInfo.TryGetValue((k.TableOID, k.ColumnAttributeNumber.Value), out ci);
                TdsType t = TypeOf(k, ci, rs.aRows.Select(row => row[i]));
                string sPg = k.ColumnName;
                t.sName = sPg == "?column?" ? "" : aNames != null && aNames.TryGetValue(sPg, out string sSpelled) ? sSpelled
                    : ci != null && ci.sName.ToLowerInvariant() == sPg ? ci.sName : sPg;
                if (ci != null)
                {
                    t.bNullable = !ci.bNotNull || rs.aRows.Any(row => row[i] == null); t.bIdentity = ci.bIdentity; t.bKey = ci.bKey; t.bExpression = false;
                    t.sBaseColumn = ci.sName;
                    // A table of another database than the session's goes by its three-part name.
                    string sTable = ci.sSchema == Catalog.SchemaOf(sDatabase) ? ci.sTable : ci.sSchema + ".dbo." + ci.sTable;
                    if (!aTables.Contains(sTable)) aTables.Add(sTable);
                    t.iTable = aTables.IndexOf(sTable) + 1;
                }
                aTypes.Add(t);
            }
            w.ColMetadata(aTypes);
            if (bNoBrowse) w.BrowseInfo(aTables, aTypes);
            if (!bFmtOnly) foreach (object[] row in rs.aRows) w.Row(aTypes, row);
            iLastRowCount = bFmtOnly ? 0 : rs.aRows.Count;
            Done(c, 0x10, 0xC1, iLastRowCount);
        }

        static TdsType TypeOf(NpgsqlDbColumn k, Catalog.ColumnInfo ci, IEnumerable<object> aValues)
        {
            string sDecl = ci?.sType ?? "";
            string sBase = sDecl.Split('(')[0];
            int iDeclLen = -2;
            if (sDecl.Contains("("))
            {
                string sArg = sDecl.Substring(sDecl.IndexOf('(') + 1).TrimEnd(')').Split(',')[0];
                iDeclLen = sArg == "max" ? -1 : int.TryParse(sArg, out int n) ? n : -2;
            }
            Type ft = k.DataType;
            string sPgType = k.DataTypeName ?? "";
            if (ft == typeof(int)) return TdsType.Int(4);
            if (ft == typeof(long) || ft == typeof(uint)) return TdsType.Int(8);
            if (ft == typeof(short)) return sBase == "bit" ? TdsType.Bit() : sBase == "tinyint" ? TdsType.Int(1) : TdsType.Int(2);
            if (ft == typeof(bool)) return TdsType.Bit();
            if (ft == typeof(double)) return TdsType.Float();
            if (ft == typeof(float)) return TdsType.Real();
            if (ft == typeof(decimal))
            {
                if (sBase == "money" || sBase == "smallmoney") return TdsType.Money();
                if (k.NumericPrecision.HasValue && k.NumericPrecision.Value > 0 && k.NumericPrecision.Value <= 38)
                    return TdsType.Decimal(k.NumericPrecision.Value, k.NumericScale ?? 0);
                // A numeric without a precision from 1 to 38 is sent as decimal(38, s), where s is
                // the largest scale among the returned values, capped at 18, so the metadata
                // follows the data; SQL Server derives it from the column or expression type.
                int iScale = aValues.Where(v => v is decimal).Select(v => (int)((decimal)v).Scale).DefaultIfEmpty(0).Max();
                return TdsType.Decimal(38, Math.Min(iScale, 18));
            }
            if (ft == typeof(DateTime) || ft == typeof(DateOnly) || ft == typeof(DateTimeOffset))
                return sPgType == "date" ? TdsType.Date() : TdsType.DateTime();
            if (ft == typeof(TimeSpan) && sPgType.StartsWith("time")) return TdsType.Time();
            if (ft == typeof(Guid)) return TdsType.Guid();
            if (ft == typeof(byte[]))
            {
                int iMax = aValues.OfType<byte[]>().Select(b => b.Length).DefaultIfEmpty(0).Max();
                return TdsType.VarBinary(sBase == "image" || iDeclLen == -1 || iMax > 8000 ? -1 : iDeclLen > 0 ? iDeclLen : 8000);
            }
            int iChars = aValues.Where(v => v != null).Select(v => System.Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture).Length).DefaultIfEmpty(0).Max();
            // All remaining types, char and varchar included, go out as nvarchar with the declared
            // length, else 4000, or max above 4000 characters; SQL Server sends char and varchar
            // as single-byte types.
            if (sBase == "text" || sBase == "ntext" || sBase == "xml" || iDeclLen == -1 || iChars > 4000) return TdsType.NVarChar(-1);
            return TdsType.NVarChar(iDeclLen > 0 ? iDeclLen : 4000);
        }
    }
}
