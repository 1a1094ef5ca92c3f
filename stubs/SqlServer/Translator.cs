// Stands in for Microsoft SQL Server: T-SQL (parsed by ScriptDom) rewritten for PostgreSQL. Names are lower-cased
// and quoted; variables and parameters become literals; what PostgreSQL lacks is rewritten here or absorbed by the
// functions Catalog.cs creates. New rewrites can go in other files through the partial methods at the end.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;
using Microsoft.SqlServer.TransactSql.ScriptDom;

namespace PhxSqlServer
{
    public partial class Translator
    {
        readonly Session oSes;
        readonly Dictionary<string, Variable> aVars;
        IList<TSqlParserToken> aTok;
        readonly Dictionary<int, List<TSqlFragment>> aStarts = new Dictionary<int, List<TSqlFragment>>();
        // Output column names as the T-SQL spelled them (lower-case name -> spelling).
        public readonly Dictionary<string, string> aNames = new Dictionary<string, string>();

        public Translator(Session s, Dictionary<string, Variable> vars) { oSes = s; aVars = vars; }
        // The query of the SELECT statement translated (not a subquery's or a view's).
        QuerySpecification oStatementQuery;

        class Indexer : TSqlFragmentVisitor
        {
            public Dictionary<int, List<TSqlFragment>> d;
            public override void Visit(TSqlFragment f)
            {
                if (f.FirstTokenIndex < 0) return;
                if (!d.TryGetValue(f.FirstTokenIndex, out var l)) d[f.FirstTokenIndex] = l = new List<TSqlFragment>();
                if (!l.Contains(f)) l.Add(f);
            }
        }

        public string Sql(TSqlFragment f)
        {
            if (aTok == null || aTok != f.ScriptTokenStream)
            {
                aTok = f.ScriptTokenStream;
                aStarts.Clear();
            }
            f.Accept(new Indexer { d = aStarts });
            if (f is SelectStatement ss) oStatementQuery = ss.QueryExpression as QuerySpecification;
            return R(f).Trim();
        }

        public static string Q(string s) { return "\"" + s.ToLowerInvariant().Replace("\"", "\"\"") + "\""; }
        static string Lit(string s) { return "'" + s.Replace("'", "''") + "'"; }

        // A .NET value as a PostgreSQL literal; numbers and dates stay untyped so they fit either side.
        public static string Literal(object o)
        {
            switch (o)
            {
                case null: return "NULL";
                case DBNull _: return "NULL";
                case string s: return Lit(s);
                case bool b: return b ? "'1'" : "'0'";
                case DateTime d: return Lit(d.ToString(d.TimeOfDay.Ticks % TimeSpan.TicksPerSecond == 0 ? "yyyy-MM-dd HH:mm:ss" : "yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture));
                case TimeSpan t: return Lit(t.ToString("c", CultureInfo.InvariantCulture));
                case byte[] a: return "'\\x" + System.Convert.ToHexString(a) + "'::bytea";
                case double f: return Lit(f.ToString("R", CultureInfo.InvariantCulture));
                case IFormattable n: return Lit(n.ToString(null, CultureInfo.InvariantCulture));
                default: return Lit(o.ToString());
            }
        }

        string R(TSqlFragment f)
        {
            if (f == null) return "";
            return Rewrite(f) ?? Range(f.FirstTokenIndex, f.LastTokenIndex, f);
        }

        string Range(int a, int b, TSqlFragment self)
        {
            StringBuilder sb = new StringBuilder();
            for (int i = a; i <= b;)
            {
                if (aStarts.TryGetValue(i, out var l))
                {
                    int k = self == null ? -1 : l.IndexOf(self);
                    string s = null; TSqlFragment g = null;
                    for (int j = k + 1; j < l.Count && s == null; j++)
                    {
                        g = l[j];
                        if (g.LastTokenIndex <= b) s = Rewrite(g);
                    }
                    if (s != null) { sb.Append(' ').Append(s).Append(' '); i = g.LastTokenIndex + 1; continue; }
                }
                sb.Append(Token(aTok[i]));
                i++;
            }
            return sb.ToString();
        }

        string Token(TSqlParserToken t)
        {
            switch (t.TokenType)
            {
                case TSqlTokenType.Identifier: return Q(t.Text);
                case TSqlTokenType.QuotedIdentifier: return Q(Unquote(t.Text));
                case TSqlTokenType.UnicodeStringLiteral: return t.Text.Substring(1);
                case TSqlTokenType.HexLiteral: return "'\\x" + t.Text.Substring(2) + "'::bytea";
                case TSqlTokenType.Variable: return VarLiteral(t.Text);
                case TSqlTokenType.SingleLineComment: return t.Text + "\n";
                default: return t.Text;
            }
        }

        static string Unquote(string s)
        {
            if (s.StartsWith("[")) return s.Substring(1, s.Length - 2).Replace("]]", "]");
            if (s.StartsWith("\"")) return s.Substring(1, s.Length - 2).Replace("\"\"", "\"");
            return s;
        }

        string VarLiteral(string sName)
        {
            if (aVars != null && aVars.TryGetValue(sName, out Variable v)) return Literal(v.oValue);
            throw new SqlError(137, "Must declare the scalar variable \"" + sName + "\".", 15);
        }

        // Database.schema.object -> "db schema"."object"; schema dbo is the database's own.
        public string Name(SchemaObjectName n)
        {
            string s = null;
            MapCatalogName(n, ref s);
            if (s != null) return s;
            string sBase = Q(n.BaseIdentifier.Value);
            string sSchema = n.SchemaIdentifier?.Value?.ToLowerInvariant();
            if (sSchema == "sys" || sSchema == "information_schema") return Q(sSchema) + "." + sBase;
            if (n.DatabaseIdentifier != null && n.DatabaseIdentifier.Value != "") return Q(Catalog.SchemaOf(n.DatabaseIdentifier.Value)) + "." + sBase;
            return sBase;
        }

        string Join(IEnumerable<TSqlFragment> a, string sSep = ", ") { return string.Join(sSep, a.Select(R)); }

        string Rewrite(TSqlFragment f)
        {
            string sOut = null;
            Extra(f, ref sOut);
            if (sOut != null) return sOut;
            switch (f)
            {
                case SchemaObjectName n: return Name(n);
                case VariableReference v: return VarLiteral(v.Name);
                case GlobalVariableExpression g: return GlobalVariable(g.Name);
                case ColumnReferenceExpression c when c.MultiPartIdentifier != null && c.MultiPartIdentifier.Identifiers.Count >= 3:
                    return MultiPart(c.MultiPartIdentifier.Identifiers);
                case SelectStarExpression st when st.Qualifier != null && st.Qualifier.Identifiers.Count >= 2:
                    return MultiPart(st.Qualifier.Identifiers) + ".*";
                case QuerySpecification q: return Query(q);
                case BinaryQueryExpression bq: return BinaryQuery(bq);
                case SelectScalarExpression e: return SelectElement(e);
                case ExpressionWithSortOrder o:
                    return R(o.Expression) + (o.SortOrder == SortOrder.Descending ? " DESC NULLS LAST" : " ASC NULLS FIRST");
                case NamedTableReference t:
                    return Name(t.SchemaObject) + (t.Alias != null ? " " + Q(t.Alias.Value) : "");
                case UnqualifiedJoin j when j.UnqualifiedJoinType == UnqualifiedJoinType.CrossApply:
                    return R(j.FirstTableReference) + " CROSS JOIN LATERAL " + R(j.SecondTableReference);
                case UnqualifiedJoin j when j.UnqualifiedJoinType == UnqualifiedJoinType.OuterApply:
                    return R(j.FirstTableReference) + " LEFT JOIN LATERAL " + R(j.SecondTableReference) + " ON true";
                case FunctionCall fc: return Function(fc);
                case ConvertCall cv: return Convert(cv.DataType, cv.Parameter, cv.Style);
                // TRY_CONVERT and TRY_CAST go out as a plain CAST, so a value that cannot convert
                // raises an error, where SQL Server returns NULL for it.
                case TryConvertCall tc: return Convert(tc.DataType, tc.Parameter, tc.Style);
                case CastCall cc: return "CAST(" + R(cc.Parameter) + " AS " + PgType(cc.DataType, false) + ")";
                case TryCastCall tcc: return "CAST(" + R(tcc.Parameter) + " AS " + PgType(tcc.DataType, false) + ")";
                case IIfCall ii: return "CASE WHEN " + R(ii.Predicate) + " THEN " + R(ii.ThenExpression) + " ELSE " + R(ii.ElseExpression) + " END";
                case LeftFunctionCall lf: return "left(" + Join(lf.Parameters) + ")";
                case RightFunctionCall rf: return "right(" + Join(rf.Parameters) + ")";
                case DataTypeReference dt: return PgType(dt, false);
                case InsertSpecification ins: return Insert(ins);
                case UpdateSpecification up: return Update(up);
                case DeleteSpecification de: return Delete(de);
                case CreateTableStatement ct: return CreateTable(ct);
                case AlterTableAddTableElementStatement at: return AlterAdd(at);
                case AlterTableAlterColumnStatement ac: return AlterColumn(ac);
                case AlterTableDropTableElementStatement ad: return AlterDrop(ad);
                case CreateIndexStatement ci: return CreateIndex(ci);
                // Only the index name is kept and IF EXISTS is added, so dropping a missing index
                // does nothing, while SQL Server's DROP INDEX without IF EXISTS raises an error.
                case DropIndexStatement di: return string.Join("; ", di.DropIndexClauses.OfType<DropIndexClause>().Select(c => "DROP INDEX IF EXISTS " + Q(c.Index.Value)));
                case CreateViewStatement cv: return "CREATE VIEW " + Name(cv.SchemaObjectName) + ViewColumns(cv.Columns) + " AS " + R(cv.SelectStatement);
                case AlterViewStatement av: return "DROP VIEW IF EXISTS " + Name(av.SchemaObjectName) + "; CREATE VIEW " + Name(av.SchemaObjectName) + ViewColumns(av.Columns) + " AS " + R(av.SelectStatement);
                case CreateOrAlterViewStatement cav: return "DROP VIEW IF EXISTS " + Name(cav.SchemaObjectName) + "; CREATE VIEW " + Name(cav.SchemaObjectName) + ViewColumns(cav.Columns) + " AS " + R(cav.SelectStatement);
                case TruncateTableStatement tt: return "TRUNCATE TABLE " + Name(tt.TableName) + " RESTART IDENTITY";
                case OverClause oc:
                    return "OVER (" + (oc.Partitions.Count > 0 ? "PARTITION BY " + Join(oc.Partitions) : "") + " " + R(oc.OrderByClause) + " " + R(oc.WindowFrameClause) + ")";
                case BinaryLiteral bl: return "'\\x" + bl.Value.Substring(2) + "'::bytea";
            }
            return null;
        }

        string ViewColumns(IList<Identifier> a) { return a == null || a.Count == 0 ? "" : " (" + string.Join(", ", a.Select(i => Q(i.Value))) + ")"; }

        string MultiPart(IList<Identifier> a)
        {
            // db.schema.table.column / schema.table.column: the schema part is the database's own
            List<string> l = a.Select(i => i.Value).ToList();
            if (l.Count == 4) return Q(Catalog.SchemaOf(l[0])) + "." + Q(l[2]) + "." + Q(l[3]);
            if (l.Count == 3 && aVars != null && IsSchemaWord(l[0])) return Q(l[1]) + "." + Q(l[2]);
            if (l.Count == 3) return Q(Catalog.SchemaOf(l[0])) + "." + Q(l[2]);
            return string.Join(".", l.Select(Q));
        }

        static bool IsSchemaWord(string s) { return s.Equals("dbo", StringComparison.OrdinalIgnoreCase); }

        string GlobalVariable(string sName)
        {
            switch (sName.ToUpperInvariant())
            {
                case "@@IDENTITY": return "scope_identity()";
                case "@@SPID": return oSes.iSpid.ToString();
                case "@@TRANCOUNT": return oSes.iTranCount.ToString();
                case "@@ROWCOUNT": return oSes.iLastRowCount.ToString();
                // @@ERROR is always 0 here, while SQL Server gives the error number of the
                // previous statement.
                case "@@ERROR": return "0";
                case "@@SERVERNAME": return Lit(Program.sServerName);
                case "@@VERSION": return Lit("Microsoft SQL Server 2022 (stand-in over " + "PostgreSQL 15)");
                // @@LANGID, @@LANGUAGE and @@DATEFIRST are fixed values here, while SQL Server
                // changes them with SET LANGUAGE and SET DATEFIRST.
                case "@@LANGID": return "0";
                case "@@LANGUAGE": return "'us_english'";
                case "@@DATEFIRST": return "7";
            }
            throw new SqlError(137, "Must declare the scalar variable \"" + sName + "\".", 15);
        }

        string Query(QuerySpecification q)
        {
            if (q.ForClause is XmlForClause) return XmlPathConcat(q);
            StringBuilder sb = new StringBuilder("SELECT ");
            if (q.UniqueRowFilter == UniqueRowFilter.Distinct) sb.Append("DISTINCT ");
            sb.Append(Join(q.SelectElements));
            foreach (TSqlFragment f in new TSqlFragment[] { q.FromClause, q.WhereClause, q.GroupByClause, q.HavingClause, q.OrderByClause, q.OffsetClause })
                if (f != null) sb.Append(' ').Append(R(f));
            if (q == oStatementQuery && q.OrderByClause == null) sb.Append(KeyOrder(q));
            // WITH TIES is not read, so rows that tie with the last one are cut off, while SQL
            // Server returns them.
            if (q.TopRowFilter != null && q.OffsetClause == null)
            {
                // SQL Server supports TOP PERCENT, and this stub rejects it.
                if (q.TopRowFilter.Percent) throw new SqlError(156, "TOP PERCENT is not supported.");
                sb.Append(" LIMIT (").Append(R(q.TopRowFilter.Expression)).Append(')');
            }
            return sb.ToString();
        }

        // SQL Server scans one table in its clustered key's order (the primary key: the program's scripts make every key
        // clustered), and the code relies on it where it sets no ORDER BY: that order, unless the rows are grouped.
        string KeyOrder(QuerySpecification q)
        {
            if (q.FromClause == null || q.FromClause.TableReferences.Count != 1 || !(q.FromClause.TableReferences[0] is NamedTableReference t)
                || q.GroupByClause != null || q.UniqueRowFilter == UniqueRowFilter.Distinct) return "";
            AggregateFinder oAgg = new AggregateFinder();
            foreach (SelectElement e in q.SelectElements) e.Accept(oAgg);
            if (oAgg.b) return "";
            using (Npgsql.NpgsqlCommand cmd = new Npgsql.NpgsqlCommand("SELECT string_agg($2 || '.' || quote_ident(a.attname), ', ' ORDER BY k.i) FROM pg_index x, "
                + "unnest(x.indkey::int2[]) WITH ORDINALITY k(n, i), pg_attribute a WHERE x.indrelid = to_regclass($1) AND x.indisprimary AND a.attrelid = x.indrelid AND a.attnum = k.n", oSes.pg))
            {
                cmd.Parameters.AddWithValue(Name(t.SchemaObject));
                cmd.Parameters.AddWithValue(t.Alias != null ? Q(t.Alias.Value) : Name(t.SchemaObject));
                return oSes.PgRun(() => cmd.ExecuteScalar()) is string s ? " ORDER BY " + s : "";
            }
        }

        class AggregateFinder : TSqlFragmentVisitor
        {
            static readonly string[] aNames = { "count", "count_big", "sum", "avg", "min", "max", "stdev", "stdevp", "var", "varp", "string_agg", "checksum_agg" };
            public bool b;
            public override void ExplicitVisit(FunctionCall f) { b |= f.OverClause == null && aNames.Contains(f.FunctionName.Value.ToLowerInvariant()); base.ExplicitVisit(f); }
            public override void ExplicitVisit(ScalarSubquery n) { }
        }

        // UNION/EXCEPT/INTERSECT: each side in parentheses, so a side's TOP (LIMIT) or ORDER BY stays its own.
        string BinaryQuery(BinaryQueryExpression bq)
        {
            string sOp = bq.BinaryQueryExpressionType == BinaryQueryExpressionType.Union ? "UNION" : bq.BinaryQueryExpressionType == BinaryQueryExpressionType.Except ? "EXCEPT" : "INTERSECT";
            string s = "(" + R(bq.FirstQueryExpression) + ") " + sOp + (bq.All ? " ALL" : "") + " (" + R(bq.SecondQueryExpression) + ")";
            // SQL Server reads a qualified name there (ORDER BY q.QCODE) as the first query's output column; PostgreSQL knows the output names alone
            if (bq.OrderByClause != null) s += " ORDER BY " + string.Join(", ", bq.OrderByClause.OrderByElements.Select(o => o.Expression is ColumnReferenceExpression c && c.MultiPartIdentifier?.Identifiers.Count > 1
                ? Q(c.MultiPartIdentifier.Identifiers.Last().Value) + (o.SortOrder == SortOrder.Descending ? " DESC NULLS LAST" : " ASC NULLS FIRST") : R(o)));
            if (bq.OffsetClause != null) s += " " + R(bq.OffsetClause);
            return s;
        }

        // (SELECT x FROM ... FOR XML PATH('')) concatenates the values: string_agg.
        string XmlPathConcat(QuerySpecification q)
        {
            // The PATH argument and column aliases are ignored and values are joined as raw text,
            // while SQL Server wraps a named column in an element and escapes characters such as &
            // and <.
            string sExpr = string.Join(" || ", q.SelectElements.Select(e => e is SelectScalarExpression s ? "coalesce((" + R(s.Expression) + ")::text, '')" : "''"));
            StringBuilder sb = new StringBuilder("SELECT coalesce(string_agg(" + sExpr + ", ''");
            if (q.OrderByClause != null) sb.Append(' ').Append(R(q.OrderByClause));
            sb.Append("), '')");
            foreach (TSqlFragment f in new TSqlFragment[] { q.FromClause, q.WhereClause, q.GroupByClause, q.HavingClause })
                if (f != null) sb.Append(' ').Append(R(f));
            return sb.ToString();
        }

        string SelectElement(SelectScalarExpression e)
        {
            string sExpr = R(e.Expression);
            if (e.ColumnName != null)
            {
                string sAlias = e.ColumnName.Value;
                aNames[sAlias.ToLowerInvariant()] = sAlias;
                return sExpr + " AS " + Q(sAlias);
            }
            if (e.Expression is ColumnReferenceExpression c && c.MultiPartIdentifier != null)
            {
                string sCol = c.MultiPartIdentifier.Identifiers.Last().Value;
                aNames[sCol.ToLowerInvariant()] = sCol;
                return sExpr;
            }
            // A result column with no name gets PostgreSQL's ?column? name, while SQL Server
            // returns such a column with an empty name.
            return sExpr + " AS \"?column?\"";
        }

        string Function(FunctionCall fc)
        {
            string sName = fc.FunctionName.Value.ToLowerInvariant();
            IList<ScalarExpression> a = fc.Parameters;
            // An xml .value() or .query() call yields its target expression unchanged; the XQuery
            // argument is not evaluated as SQL Server would.
            if (fc.CallTarget is ExpressionCallTarget ect && (sName == "value" || sName == "query")) return R(ect.Expression);
            string sArgs = Join(a);
            switch (sName)
            {
                case "isnull":
                    // ISNULL(expr, ''): the '' is converted to the type of expr (0 for a number, 1900-01-01 for a datetime)
                    if (a.Count == 2 && !(a[0] is Literal || a[0] is VariableReference) && a[1] is StringLiteral sl && sl.Value == "") return "COALESCE(" + R(a[0]) + ", public.phx_blank(" + R(a[0]) + "))";
                    return "COALESCE(" + sArgs + ")";
                case "datediff": case "dateadd": case "datepart": case "datename": case "datediff_big":
                    {
                        string sPart = a[0] is ColumnReferenceExpression cr ? cr.MultiPartIdentifier.Identifiers.Last().Value.ToLowerInvariant() : R(a[0]);
                        if (a[0] is ColumnReferenceExpression) sPart = Lit(sPart);
                        else if (sPart.Trim().StartsWith("\"")) sPart = Lit(sPart.Trim().Trim('"'));
                        // DATENAME is sent to the same datepart function as DATEPART, while SQL
                        // Server's DATENAME returns text such as the name of a month.
                        string sFunc = sName == "datename" ? "datepart" : sName == "datediff_big" ? "datediff" : sName;
                        return sFunc + "(" + sPart + (a.Count > 1 ? ", " + Join(a.Skip(1)) : "") + ")";
                    }
                case "format": return "phx_format(" + sArgs + ")";
                case "count_big": sName = "count"; break;
                // The length is taken of the value's text form, while SQL Server gives the storage
                // size, such as 4 for an int or two bytes per character for nvarchar.
                case "datalength": return "octet_length((" + sArgs + ")::text)";
                case "ceiling": sName = "ceil"; break;
                case "square": return "power(" + sArgs + ", 2)";
                case "eomonth": return "(date_trunc('month', (" + sArgs + ")::timestamp) + interval '1 month - 1 day')::date";
            }
            StringBuilder sb = new StringBuilder();
            if (fc.CallTarget is MultiPartIdentifierCallTarget mp) sb.Append(mp.MultiPartIdentifier.Identifiers.Count >= 2 ? Q(Catalog.SchemaOf(mp.MultiPartIdentifier.Identifiers[0].Value)) + "." : "");
            sb.Append(sName).Append('(');
            if (fc.UniqueRowFilter == UniqueRowFilter.Distinct) sb.Append("DISTINCT ");
            sb.Append(sArgs).Append(')');
            if (fc.WithinGroupClause != null) sb.Append(' ').Append(R(fc.WithinGroupClause));
            if (fc.OverClause != null) sb.Append(' ').Append(R(fc.OverClause));
            return sb.ToString();
        }

        static readonly Dictionary<int, string> aStyles = new Dictionary<int, string>
        {
            { 1, "MM/DD/YY" }, { 101, "MM/DD/YYYY" }, { 3, "DD/MM/YY" }, { 103, "DD/MM/YYYY" }, { 10, "MM-DD-YY" }, { 110, "MM-DD-YYYY" },
            { 12, "YYMMDD" }, { 112, "YYYYMMDD" }, { 23, "YYYY-MM-DD" }, { 120, "YYYY-MM-DD HH24:MI:SS" }, { 121, "YYYY-MM-DD HH24:MI:SS.MS" },
            { 108, "HH24:MI:SS" }, { 8, "HH24:MI:SS" }, { 126, "YYYY-MM-DD\"T\"HH24:MI:SS.MS" }, { 111, "YYYY/MM/DD" }, { 102, "YYYY.MM.DD" },
            { 100, "Mon DD YYYY HH12:MIAM" }, { 0, "Mon DD YYYY HH12:MIAM" }, { 107, "Mon DD, YYYY" }, { 106, "DD Mon YYYY" }
        };

        string Convert(DataTypeReference dt, ScalarExpression p, ScalarExpression style)
        {
            string sType = PgType(dt, false);
            bool bText = sType.StartsWith("varchar") || sType == "text";
            // Only a style listed in aStyles with a text target gets a format; other styles are
            // dropped, while SQL Server also applies styles when converting text to a date and
            // rejects an unknown style.
            if (style != null && bText && style is IntegerLiteral il && aStyles.TryGetValue(int.Parse(il.Value), out string sFmt))
            {
                string s = "to_char((" + R(p) + ")::timestamp, '" + sFmt + "')";
                return sType == "text" ? s : "CAST(" + s + " AS " + sType + ")";
            }
            return "CAST(" + R(p) + " AS " + sType + ")";
        }

        // The PostgreSQL type of a T-SQL type; columns get citext for SQL Server's case-insensitive text.
        public string PgType(DataTypeReference dt, bool bColumn)
        {
            string sName = dt.Name.BaseIdentifier.Value.ToLowerInvariant();
            IList<Literal> p = (dt as ParameterizedDataTypeReference)?.Parameters ?? new List<Literal>();
            bool bMax = p.Count > 0 && p[0] is MaxLiteral;
            switch (sName)
            {
                case "int": case "integer": return "integer";
                case "bigint": return "bigint";
                // There is no range check, so a bit column can hold 2 or -1 and a tinyint column a
                // negative, while SQL Server stores any nonzero bit as 1 and rejects tinyint
                // values outside 0 to 255.
                case "smallint": case "tinyint": case "bit": return "smallint";
                case "decimal": case "numeric":
                    return p.Count == 0 ? "numeric(18,0)" : "numeric(" + p[0].Value + (p.Count > 1 ? "," + p[1].Value : ",0") + ")";
                case "money": return "numeric(19,4)";
                case "smallmoney": return "numeric(10,4)";
                case "float": return p.Count > 0 && int.Parse(p[0].Value) <= 24 ? "real" : "double precision";
                case "real": return "real";
                // smalldatetime keeps seconds and milliseconds here, while SQL Server rounds it to
                // the minute.
                case "datetime": case "smalldatetime": return "timestamp(3)";
                case "datetime2": return "timestamp";
                case "datetimeoffset": return "timestamptz";
                case "date": return "date";
                case "time": return "time";
                case "char": case "varchar": case "nchar": case "nvarchar": case "text": case "ntext": case "sysname":
                    // Text columns get citext with no length limit and char gets no padding, while
                    // SQL Server enforces the declared length and pads char(n) with spaces.
                    if (bColumn) return "public.citext";
                    return bMax || p.Count == 0 || sName.Contains("text") ? "text" : "varchar(" + p[0].Value + ")";
                // rowversion and timestamp become plain bytea with nothing to fill them, while SQL
                // Server sets a new value on each insert and update.
                case "binary": case "varbinary": case "image": case "timestamp": case "rowversion": return "bytea";
                case "uniqueidentifier": return "uuid";
                // xml, sql_variant and hierarchyid are held as plain text, without SQL Server's
                // checks and methods for those types.
                case "xml": case "sql_variant": case "hierarchyid": return "text";
            }
            throw new SqlError(2715, "Column, parameter, or variable: cannot find data type " + sName + ".");
        }

        // The T-SQL type as written (kept in the column's comment).
        public static string TsqlType(DataTypeReference dt)
        {
            string s = dt.Name.BaseIdentifier.Value.ToLowerInvariant();
            IList<Literal> p = (dt as ParameterizedDataTypeReference)?.Parameters;
            if (p != null && p.Count > 0) s += "(" + string.Join(",", p.Select(l => l is MaxLiteral ? "max" : l.Value)) + ")";
            return s;
        }

        string Insert(InsertSpecification ins)
        {
            StringBuilder sb = new StringBuilder("INSERT INTO " + R(ins.Target));
            if (ins.Columns.Count > 0) sb.Append(" (").Append(string.Join(", ", ins.Columns.Select(c => Q(c.MultiPartIdentifier.Identifiers.Last().Value)))).Append(')');
            if (ins.InsertSource is ValuesInsertSource v && v.IsDefaultValues) sb.Append(" DEFAULT VALUES");
            else if (ins.InsertSource is ValuesInsertSource vs && ins.Target is NamedTableReference nt)
            {
                List<string> aCols = ins.Columns.Select(c => c.MultiPartIdentifier.Identifiers.Last().Value).ToList();
                Func<string, string> fType = ColumnTypes(Name(nt.SchemaObject));
                sb.Append(" VALUES ").Append(string.Join(", ", vs.RowValues.Select(r => "(" + string.Join(", ", r.ColumnValues.Select((e, j) => ColumnValue(e, fType, j < aCols.Count ? aCols[j] : null))) + ")")));
            }
            else sb.Append(' ').Append(R(ins.InsertSource));
            return sb.ToString();
        }

        // What a column receives, in the column's type as SQL Server converts it implicitly: '' is 0 for an int, bit, money
        // or float column and 1900-01-01 for a datetime, 'True'/'False' are 1/0 for a bit, bytes into an nvarchar column are
        // read as UTF-16 text. Other values go as they are.
        string ColumnValue(ScalarExpression e, Func<string, string> fType, string sCol)
        {
            object o = e is StringLiteral sl ? sl.Value : e is VariableReference vr && aVars != null && aVars.TryGetValue(vr.Name, out Variable v) ? v.oValue : null;
            if (sCol == null || !(o is string || o is byte[])) return R(e);
            string sType = fType(sCol).Split('(')[0];
            string s = (o as string)?.Trim();
            if (s == "" && (sType == "int" || sType == "bigint" || sType == "smallint" || sType == "tinyint" || sType == "bit" || sType == "money" || sType == "smallmoney" || sType == "float" || sType == "real")) return "0";
            if (s == "" && (sType == "datetime" || sType == "smalldatetime" || sType == "date")) return "'1900-01-01'";
            if (sType == "bit" && (string.Equals(s, "true", StringComparison.OrdinalIgnoreCase) || string.Equals(s, "false", StringComparison.OrdinalIgnoreCase))) return s.Length == 4 ? "1" : "0";
            if (o is byte[] b && (sType == "nvarchar" || sType == "nchar" || sType == "ntext")) return Literal(Encoding.Unicode.GetString(b).Replace("\0", ""));
            return R(e);
        }

        // The T-SQL types of a table's columns (by lower-case name), read once when first asked.
        Func<string, string> ColumnTypes(string sTable)
        {
            Dictionary<string, string> d = null;
            return sCol =>
            {
                if (d == null)
                {
                    d = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
                    using (Npgsql.NpgsqlCommand cmd = new Npgsql.NpgsqlCommand("SELECT a.attname, coalesce(split_part(col_description(a.attrelid, a.attnum), '|', 2), '') FROM pg_attribute a "
                        + "WHERE a.attrelid = to_regclass($1) AND a.attnum > 0 AND NOT a.attisdropped ORDER BY a.attnum", oSes.pg))
                    {
                        cmd.Parameters.AddWithValue(sTable);
                        oSes.PgRun(() =>
                        {
                            using (Npgsql.NpgsqlDataReader r = cmd.ExecuteReader()) while (r.Read()) d[r.GetString(0)] = r.GetString(1).ToLowerInvariant();
                            return 0;
                        });
                    }
                }
                return d.TryGetValue(sCol, out string s) ? s : "";
            };
        }

        string SetClauses(IList<SetClause> a, Func<string, string> fType)
        {
            return string.Join(", ", a.Select(sc =>
            {
                if (sc is AssignmentSetClause asc && asc.Column != null)
                {
                    string sCol = Q(asc.Column.MultiPartIdentifier.Identifiers.Last().Value);
                    string sVal = ColumnValue(asc.NewValue, fType, asc.Column.MultiPartIdentifier.Identifiers.Last().Value);
                    switch (asc.AssignmentKind)
                    {
                        case AssignmentKind.AddEquals: sVal = R(asc.Column) + " + " + sVal; break;
                        case AssignmentKind.SubtractEquals: sVal = R(asc.Column) + " - " + sVal; break;
                    }
                    return sCol + " = " + sVal;
                }
                throw new SqlError(156, "Unsupported SET clause.");
            }));
        }

        // UPDATE/DELETE ... FROM: the target is matched to its row in the FROM list by ctid.
        string TargetJoin(TableReference oTarget, FromClause oFrom, out string sTable, out string sRef)
        {
            sTable = R(oTarget); sRef = null;
            if (oFrom == null || !(oTarget is NamedTableReference nt)) return null;
            string sName = nt.SchemaObject.BaseIdentifier.Value;
            foreach (NamedTableReference t in Tables(oFrom))
            {
                if (t.Alias != null && t.Alias.Value.Equals(sName, StringComparison.OrdinalIgnoreCase) && nt.SchemaObject.SchemaIdentifier == null)
                { sTable = Name(t.SchemaObject); sRef = Q(t.Alias.Value); break; }
                if (t.Alias == null && t.SchemaObject.BaseIdentifier.Value.Equals(sName, StringComparison.OrdinalIgnoreCase))
                { sTable = Name(t.SchemaObject); sRef = Name(t.SchemaObject); break; }
            }
            return string.Join(", ", oFrom.TableReferences.Select(R));
        }

        static IEnumerable<NamedTableReference> Tables(TSqlFragment f)
        {
            List<NamedTableReference> l = new List<NamedTableReference>();
            f.Accept(new TableCollector { l = l });
            return l;
        }

        class TableCollector : TSqlFragmentVisitor
        {
            public List<NamedTableReference> l;
            public override void ExplicitVisit(NamedTableReference n) { l.Add(n); }
            public override void ExplicitVisit(ScalarSubquery n) { }
        }

        string Where(WhereClause w, string sJoin)
        {
            if (sJoin == null) return w == null ? "" : " " + R(w);
            return " WHERE " + sJoin + (w?.SearchCondition != null ? " AND (" + R(w.SearchCondition) + ")" : "");
        }

        string Update(UpdateSpecification u)
        {
            string sFrom = TargetJoin(u.Target, u.FromClause, out string sTable, out string sRef);
            Func<string, string> fType = ColumnTypes(u.Target is NamedTableReference nt && sFrom == null ? Name(nt.SchemaObject) : sTable);
            if (sFrom == null) return "UPDATE " + sTable + " SET " + SetClauses(u.SetClauses, fType) + Where(u.WhereClause, null);
            if (sRef == null) return "UPDATE " + sTable + " SET " + SetClauses(u.SetClauses, fType) + " FROM " + sFrom + Where(u.WhereClause, null);
            return "UPDATE " + sTable + " AS \"phx_t\" SET " + SetClauses(u.SetClauses, fType) + " FROM " + sFrom + Where(u.WhereClause, "\"phx_t\".ctid = " + sRef + ".ctid");
        }

        string Delete(DeleteSpecification d)
        {
            string sFrom = TargetJoin(d.Target, d.FromClause, out string sTable, out string sRef);
            if (sFrom == null) return "DELETE FROM " + sTable + Where(d.WhereClause, null);
            if (sRef == null) return "DELETE FROM " + sTable + " USING " + sFrom + Where(d.WhereClause, null);
            return "DELETE FROM " + sTable + " AS \"phx_t\" USING " + sFrom + Where(d.WhereClause, "\"phx_t\".ctid = " + sRef + ".ctid");
        }

        // Column definition; aComments collects COMMENT statements (T-SQL spelling and type).
        string Column(ColumnDefinition c, string sTable, List<string> aComments)
        {
            // A computed column is always text and stored, while SQL Server gives it the
            // expression's type and, without PERSISTED, computes it when read.
            if (c.ComputedColumnExpression != null)
                return Q(c.ColumnIdentifier.Value) + " text GENERATED ALWAYS AS ((" + R(c.ComputedColumnExpression) + ")::text) STORED";
            string sType = PgType(c.DataType, true);
            StringBuilder sb = new StringBuilder(Q(c.ColumnIdentifier.Value) + " ");
            if (c.IdentityOptions != null)
            {
                if (sType.StartsWith("numeric")) sType = "bigint";
                sb.Append(sType).Append(" GENERATED BY DEFAULT AS IDENTITY");
                if (c.IdentityOptions.IdentitySeed != null)
                    sb.Append(" (START WITH ").Append(R(c.IdentityOptions.IdentitySeed)).Append(" INCREMENT BY ").Append(R(c.IdentityOptions.IdentityIncrement)).Append(')');
            }
            else sb.Append(sType);
            if (c.DefaultConstraint != null) sb.Append(" DEFAULT ").Append(R(c.DefaultConstraint.Expression));
            foreach (ConstraintDefinition k in c.Constraints)
            {
                if (k is NullableConstraintDefinition n) sb.Append(n.Nullable ? " NULL" : " NOT NULL");
                else if (k is UniqueConstraintDefinition u) sb.Append(k.ConstraintIdentifier != null ? " CONSTRAINT " + Q(k.ConstraintIdentifier.Value) : "").Append(u.IsPrimaryKey ? " PRIMARY KEY" : " UNIQUE");
                else if (k is DefaultConstraintDefinition dc) sb.Append(" DEFAULT ").Append(R(dc.Expression));
                else if (k is ForeignKeyConstraintDefinition fk) sb.Append(" REFERENCES ").Append(Name(fk.ReferenceTableName)).Append(fk.ReferencedTableColumns.Count > 0 ? " (" + string.Join(", ", fk.ReferencedTableColumns.Select(i => Q(i.Value))) + ")" : "");
                else if (k is CheckConstraintDefinition ck) sb.Append(" CHECK (").Append(R(ck.CheckCondition)).Append(')');
            }
            aComments.Add("COMMENT ON COLUMN " + sTable + "." + Q(c.ColumnIdentifier.Value) + " IS " + Lit(c.ColumnIdentifier.Value + "|" + TsqlType(c.DataType)));
            return sb.ToString();
        }

        string Constraint(ConstraintDefinition k)
        {
            string sName = k.ConstraintIdentifier != null ? "CONSTRAINT " + Q(k.ConstraintIdentifier.Value) + " " : "";
            switch (k)
            {
                case UniqueConstraintDefinition u:
                    return sName + (u.IsPrimaryKey ? "PRIMARY KEY" : "UNIQUE") + " (" + string.Join(", ", u.Columns.Select(c => Q(c.Column.MultiPartIdentifier.Identifiers.Last().Value))) + ")";
                case ForeignKeyConstraintDefinition fk:
                    return sName + "FOREIGN KEY (" + string.Join(", ", fk.Columns.Select(i => Q(i.Value))) + ") REFERENCES " + Name(fk.ReferenceTableName)
                        + (fk.ReferencedTableColumns.Count > 0 ? " (" + string.Join(", ", fk.ReferencedTableColumns.Select(i => Q(i.Value))) + ")" : "")
                        + (fk.DeleteAction == DeleteUpdateAction.Cascade ? " ON DELETE CASCADE" : fk.DeleteAction == DeleteUpdateAction.SetNull ? " ON DELETE SET NULL" : "")
                        + (fk.UpdateAction == DeleteUpdateAction.Cascade ? " ON UPDATE CASCADE" : "");
                case CheckConstraintDefinition ck: return sName + "CHECK (" + R(ck.CheckCondition) + ")";
            }
            return null;
        }

        string CreateTable(CreateTableStatement ct)
        {
            string sTable = Name(ct.SchemaObjectName);
            List<string> aComments = new List<string> { "COMMENT ON TABLE " + sTable + " IS " + Lit(ct.SchemaObjectName.BaseIdentifier.Value) };
            List<string> aParts = ct.Definition.ColumnDefinitions.Select(c => Column(c, sTable, aComments)).ToList();
            List<string> aAfter = new List<string>();
            foreach (ConstraintDefinition k in ct.Definition.TableConstraints)
            {
                if (k is DefaultConstraintDefinition dc) aAfter.Add("ALTER TABLE " + sTable + " ALTER COLUMN " + Q(dc.Column.Value) + " SET DEFAULT " + R(dc.Expression));
                else { string s = Constraint(k); if (s != null) aParts.Add(s); }
            }
            return "CREATE TABLE " + sTable + " (" + string.Join(", ", aParts) + "); " + string.Join("; ", aAfter.Concat(aComments));
        }

        string AlterAdd(AlterTableAddTableElementStatement at)
        {
            string sTable = Name(at.SchemaObjectName);
            List<string> aComments = new List<string>(), aOut = new List<string>();
            foreach (ColumnDefinition c in at.Definition.ColumnDefinitions) aOut.Add("ALTER TABLE " + sTable + " ADD COLUMN " + Column(c, sTable, aComments));
            foreach (ConstraintDefinition k in at.Definition.TableConstraints)
            {
                if (k is DefaultConstraintDefinition dc) aOut.Add("ALTER TABLE " + sTable + " ALTER COLUMN " + Q(dc.Column.Value) + " SET DEFAULT " + R(dc.Expression));
                else { string s = Constraint(k); if (s != null) aOut.Add("ALTER TABLE " + sTable + " ADD " + s); }
            }
            return string.Join("; ", aOut.Concat(aComments));
        }

        string AlterColumn(AlterTableAlterColumnStatement ac)
        {
            string sTable = Name(ac.SchemaObjectName), sCol = Q(ac.ColumnIdentifier.Value);
            // An ALTER COLUMN with no data type turns into SELECT 1 and changes nothing, while SQL
            // Server applies the option it names.
            if (ac.DataType == null) return "SELECT 1";
            string sType = PgType(ac.DataType, true);
            string s = "ALTER TABLE " + sTable + " ALTER COLUMN " + sCol + " TYPE " + sType + " USING " + sCol + "::" + sType;
            if (ac.Collation == null && ac.AlterTableAlterColumnOption == AlterTableAlterColumnOption.NoOptionDefined)
            {
                bool bNotNull = false;
                foreach (TSqlParserToken t in aTok.Skip(ac.DataType.LastTokenIndex + 1).Take(ac.LastTokenIndex - ac.DataType.LastTokenIndex))
                    if (t.TokenType == TSqlTokenType.Not) bNotNull = true;
                s += ", ALTER COLUMN " + sCol + (bNotNull ? " SET NOT NULL" : " DROP NOT NULL");
            }
            return s + "; COMMENT ON COLUMN " + sTable + "." + sCol + " IS " + Lit(ac.ColumnIdentifier.Value + "|" + TsqlType(ac.DataType));
        }

        string AlterDrop(AlterTableDropTableElementStatement ad)
        {
            string sTable = Name(ad.SchemaObjectName);
            // IF EXISTS turns dropping a missing column or constraint into nothing, while SQL
            // Server raises an error unless the statement says IF EXISTS.
            return string.Join("; ", ad.AlterTableDropTableElements.Select(e =>
                "ALTER TABLE " + sTable + (e.TableElementType == TableElementType.Column ? " DROP COLUMN IF EXISTS " : " DROP CONSTRAINT IF EXISTS ") + Q(e.Name.Value)));
        }

        string CreateIndex(CreateIndexStatement ci)
        {
            // IF NOT EXISTS turns an existing index name into nothing, while SQL Server raises an
            // error; INCLUDE columns, a filter, CLUSTERED and index options are not carried over.
            return "CREATE " + (ci.Unique ? "UNIQUE " : "") + "INDEX IF NOT EXISTS " + Q(ci.Name.Value) + " ON " + Name(ci.OnName) + " ("
                + string.Join(", ", ci.Columns.Select(c => Q(c.Column.MultiPartIdentifier.Identifiers.Last().Value) + (c.SortOrder == SortOrder.Descending ? " DESC" : ""))) + ")";
        }

        // Hooks for other files: a rewrite of any fragment, a mapping of catalog names (sys.*, master.dbo.sys*).
        partial void Extra(TSqlFragment f, ref string sOut);
        partial void MapCatalogName(SchemaObjectName n, ref string sOut);
    }
}
