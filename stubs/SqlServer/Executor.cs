// Stands in for Microsoft SQL Server: runs T-SQL batches statement by statement. Control flow, variables,
// procedures, transactions and SET options are kept here; everything else is translated and run on PostgreSQL,
// results going back as COLMETADATA/ROW/NBCROW/DONE (with TABNAME/COLINFO for key-info queries).
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text.RegularExpressions;
using Microsoft.SqlServer.TransactSql.ScriptDom;
using Npgsql;

namespace PhxSqlServer
{
    // Marks a static method (Session s, Exec c, List<Variable> args) -> int as the server procedure of that name.
    [AttributeUsage(AttributeTargets.Method, AllowMultiple = true)]
    public class ServerProcAttribute : Attribute { public string sName; public ServerProcAttribute(string s) { sName = s; } }

    // The scope of a batch or a procedure: its variables and whether its DONE tokens are DONEINPROC.
    public class Exec
    {
        public Dictionary<string, Variable> aVars = new Dictionary<string, Variable>(StringComparer.OrdinalIgnoreCase);
        public bool bInProc;
        public int iReturn;
    }

    public partial class Session
    {
        public bool bBatchError;
        public long iLastRowCount;
        static Dictionary<string, MethodInfo> aProcs;
        public string sCurrentProc;

        public static TSqlScript Parse(string sSql)
        {
            TSqlFragment f = new TSql160Parser(true).Parse(new StringReader(sSql), out IList<ParseError> aErrors);
            if (aErrors.Count > 0)
            {
                ParseError e = aErrors[0];
                throw new SqlError(102, e.Message.StartsWith("Incorrect syntax") ? e.Message : "Incorrect syntax: " + e.Message + " (line " + e.Line + ")", 15);
            }
            return (TSqlScript)f;
        }

        public void RunBatch(string sSql, Dictionary<string, Variable> aVars, bool bInProc)
        {
            bBatchError = false;
            Exec c = new Exec { aVars = aVars, bInProc = bInProc };
            // Any error here ends the rest of the batch, whatever its kind. SQL Server goes on
            // with the next statement after statement-level errors such as a duplicate key, unless
            // XACT_ABORT is on.
            try { RunStatements(Parse(sSql).Batches.SelectMany(b => b.Statements), c); }
            catch (Exception ex) { ReportError(ex); }
        }

        // Runs a script split on GO lines (seed scripts); errors go to the console.
        public void RunScript(string sScript)
        {
            foreach (string sBatch in Regex.Split(sScript, @"^\s*GO\s*;?\s*$", RegexOptions.Multiline | RegexOptions.IgnoreCase))
            {
                if (sBatch.Trim() == "") continue;
                w = new TdsWriter();
                RunBatch(sBatch, new Dictionary<string, Variable>(StringComparer.OrdinalIgnoreCase), false);
                if (bBatchError) Console.Error.WriteLine("seed batch failed: " + sLastError + "\n" + sBatch.Substring(0, Math.Min(300, sBatch.Length)));
            }
        }

        string sLastError;

        public void ReportError(Exception ex)
        {
            bBatchError = true;
            // Errors not mapped below keep number 50000. SQL Server gives that number only to
            // messages raised by user code without a number of their own, so a client can't tell
            // these errors apart.
            int iNum = 50000, iClass = 16;
            string sMsg = ex.Message;
            if (ex is SqlError se) { iNum = se.iNumber; iClass = se.iClass; }
            else if (ex is PostgresException pe)
            {
                sMsg = pe.MessageText;
                switch (pe.SqlState)
                {
                    case "23505": iNum = 2627; sMsg = "Violation of PRIMARY KEY or UNIQUE KEY constraint '" + pe.ConstraintName + "'. Cannot insert duplicate key. " + pe.Detail; iClass = 14; break;
                    case "23503": iNum = 547; sMsg = "The statement conflicted with the FOREIGN KEY constraint \"" + pe.ConstraintName + "\". " + pe.Detail; break;
                    case "23502": iNum = 515; sMsg = "Cannot insert the value NULL into column '" + pe.ColumnName + "', table '" + pe.TableName + "'; column does not allow nulls."; break;
                    case "42P01": iNum = 208; sMsg = "Invalid object name: " + pe.MessageText; break;
                    case "42703": iNum = 207; sMsg = "Invalid column name: " + pe.MessageText; break;
                    case "42P07": iNum = 2714; sMsg = "There is already an object with that name in the database: " + pe.MessageText; break;
                    case "22P02": case "22007": case "22008": iNum = 245; sMsg = "Conversion failed: " + pe.MessageText; break;
                    case "22012": iNum = 8134; sMsg = "Divide by zero error encountered."; break;
                    case "22001": iNum = 8152; sMsg = "String or binary data would be truncated."; break;
                    case "42601": iNum = 102; sMsg = "Incorrect syntax: " + pe.MessageText; break;
                }
            }
            else if (!(ex is NpgsqlException)) Console.Error.WriteLine(ex);
            sLastError = iNum + ": " + sMsg;
            if (Environment.GetEnvironmentVariable("PHX_SQL_LOG") != null && ex is PostgresException) Console.Error.WriteLine("error " + iSpid + ": " + sMsg + "\n  in: " + sLastPg);
            w.Message(true, iNum, iClass, sMsg);
        }

        void Done(Exec c, int iStatus, int iCmd, long iRows)
        {
            // Each DONE or DONEINPROC written here has the more-results bit set. SQL Server clears
            // that bit on the final DONE of a batch.
            w.Done((byte)(c.bInProc ? 0xFF : 0xFD), iStatus | 1, iCmd, iRows);
        }

        // Runs statements; false when RETURN ended them.
        bool RunStatements(IEnumerable<TSqlStatement> a, Exec c)
        {
            foreach (TSqlStatement s in a) if (!Run(s, c)) return false;
            return true;
        }

        Translator T(Exec c) { return new Translator(this, c.aVars); }

        public object Eval(ScalarExpression e, Exec c)
        {
            using (NpgsqlCommand cmd = new NpgsqlCommand("SELECT " + T(c).Sql(e), pg))
            {
                object o = PgRun(() => cmd.ExecuteScalar(), cmd.CommandText);
                return o is DBNull ? null : o;
            }
        }

        // ScriptDom starts a leading EXISTS predicate at its "(", so the keyword is put back.
        static bool LeadingExists(TSqlFragment e)
        {
            int i = e.FirstTokenIndex - 1;
            while (i >= 0 && e.ScriptTokenStream[i].TokenType == TSqlTokenType.WhiteSpace) i--;
            return i >= 0 && e.ScriptTokenStream[i].TokenType == TSqlTokenType.Exists;
        }

        public bool Test(BooleanExpression e, Exec c)
        {
            using (NpgsqlCommand cmd = new NpgsqlCommand("SELECT CASE WHEN " + (LeadingExists(e) ? "EXISTS " : "") + T(c).Sql(e) + " THEN 1 ELSE 0 END", pg))
                return System.Convert.ToInt32(PgRun(() => cmd.ExecuteScalar(), cmd.CommandText)) == 1;
        }

        // Runs PostgreSQL work; inside a transaction a savepoint keeps a failed statement from ending it.
        string sLastPg;
        public R PgRun<R>(Func<R> f, string sSql = null)
        {
            sLastPg = sSql ?? sLastPg;
            if (iTranCount == 0) return f();
            Catalog.Exec(pg, "SAVEPOINT phx_stmt");
            try { R r = f(); Catalog.Exec(pg, "RELEASE SAVEPOINT phx_stmt"); return r; }
            catch (PostgresException) { Catalog.Exec(pg, "ROLLBACK TO SAVEPOINT phx_stmt"); KeepDatabase(); throw; }
        }

        public int NonQuery(string sSql)
        {
            using (NpgsqlCommand cmd = new NpgsqlCommand(sSql, pg)) return PgRun(() => cmd.ExecuteNonQuery(), sSql);
        }

        bool Run(TSqlStatement s, Exec c)
        {
            switch (s)
            {
                case SelectStatement ss:
                    if (ss.QueryExpression is QuerySpecification qs && qs.SelectElements.Any(e => e is SelectSetVariable)) { AssignSelect(qs, c); break; }
                    // SELECT ... INTO fails here with error 156. SQL Server creates the new table
                    // and fills it from the query.
                    if (ss.Into != null) throw new SqlError(156, "SELECT INTO is not supported.");
                    { Translator t = T(c); Query(t.Sql(ss), t.aNames, c); }
                    break;
                case InsertStatement _: case UpdateStatement _: case DeleteStatement _: case MergeStatement _:
                    if (bFmtOnly) break;
                    iLastRowCount = NonQuery(T(c).Sql(s));
                    if (!bNoCount) Done(c, 0x10, s is InsertStatement ? 0xC3 : s is DeleteStatement ? 0xC4 : 0xC5, iLastRowCount);
                    break;
                case DeclareVariableStatement dv:
                    foreach (DeclareVariableElement e in dv.Declarations)
                        c.aVars[e.VariableName.Value] = new Variable { sName = e.VariableName.Value, oType = TdsTypeOf(e.DataType), oValue = e.Value == null ? null : Eval(e.Value, c) };
                    break;
                case SetVariableStatement sv:
                    {
                        if (!c.aVars.TryGetValue(sv.Variable.Name, out Variable v)) throw new SqlError(137, "Must declare the scalar variable \"" + sv.Variable.Name + "\".", 15);
                        v.oValue = Eval(sv.Expression, c);
                        break;
                    }
                case IfStatement ifs:
                    if (Test(ifs.Predicate, c)) return Run(ifs.ThenStatement, c);
                    if (ifs.ElseStatement != null) return Run(ifs.ElseStatement, c);
                    break;
                case BeginEndBlockStatement be: return RunStatements(be.StatementList.Statements, c);
                case WhileStatement ws:
                    while (Test(ws.Predicate, c)) if (!Run(ws.Statement, c)) return false;
                    break;
                case ReturnStatement rs:
                    c.iReturn = rs.Expression == null ? 0 : System.Convert.ToInt32(Eval(rs.Expression, c));
                    return false;
                case PrintStatement ps: w.Message(false, 0, 0, System.Convert.ToString(Eval(ps.Expression, c))); break;
                case TryCatchStatement tc:
                    {
                        bool bErr = false;
                        TdsWriter wKeep = w;
                        try { if (!RunStatements(tc.TryStatements.Statements, c)) return false; }
                        catch (Exception ex) when (ex is SqlError || ex is NpgsqlException) { bErr = true; }
                        w = wKeep;
                        if (bErr && !RunStatements(tc.CatchStatements.Statements, c)) return false;
                        break;
                    }
                // THROW with no arguments gives error 50000 with an empty message here. SQL Server
                // rethrows the error caught by the enclosing CATCH block, keeping its number and
                // message.
                case ThrowStatement th: throw new SqlError(th.ErrorNumber == null ? 50000 : System.Convert.ToInt32(Eval(th.ErrorNumber, c)), th.Message == null ? "" : System.Convert.ToString(Eval(th.Message, c)));
                // RAISERROR always gives number 50000 here and uses its first argument as the
                // text, unformatted. SQL Server looks up numbered messages, fills in the
                // substitution arguments and uses the given severity. It treats severity 10 or
                // less as an informational message that doesn't reach CATCH.
                case RaiseErrorStatement re: throw new SqlError(50000, System.Convert.ToString(Eval(re.FirstParameter, c)));
                case UseStatement us: Use(us.DatabaseName.Value); break;
                case ExecuteStatement es: ExecuteStatement(es, c); break;
                case BeginTransactionStatement _: BeginTran(); break;
                case CommitTransactionStatement _: EndTran(true); break;
                case RollbackTransactionStatement rt:
                    if (rt.Name != null && iTranCount > 0) { Catalog.Exec(pg, "ROLLBACK TO SAVEPOINT " + Translator.Q(rt.Name.Value)); KeepDatabase(); }
                    else EndTran(false);
                    break;
                case SaveTransactionStatement st: Catalog.Exec(pg, "SAVEPOINT " + Translator.Q(st.Name.Value)); break;
                case PredicateSetStatement ps:
                    if ((ps.Options & SetOptions.NoCount) != 0) bNoCount = ps.IsOn;
                    if ((ps.Options & SetOptions.FmtOnly) != 0) bFmtOnly = ps.IsOn;
                    if ((ps.Options & SetOptions.NoBrowsetable) != 0) bNoBrowse = ps.IsOn;
                    break;
                case SetIdentityInsertStatement si:
                    if (!si.IsOn) IdentityCatchUp(new Translator(this, c.aVars).Name(si.Table));
                    break;
                // These statements are accepted and do nothing here. SQL Server applies them: SET
                // ROWCOUNT limits the rows later statements touch, SET TRANSACTION ISOLATION LEVEL
                // changes locking, and ALTER TABLE ... CHECK or NOCHECK CONSTRAINT turns
                // constraints on or off.
                case SetOnOffStatement _: case SetTransactionIsolationLevelStatement _: case SetCommandStatement _: case SetRowCountStatement _:
                case AlterTableConstraintModificationStatement _: case AlterDatabaseStatement _: case CheckpointStatement _:
                    break;
                case CreateDatabaseStatement cd:
                    {
                        string sDb = cd.DatabaseName.Value;
                        if (Catalog.DatabaseExists(pg, sDb)) throw new SqlError(1801, "Database '" + sDb + "' already exists. Choose a different database name.");
                        Catalog.Exec(pg, "CREATE SCHEMA " + Translator.Q(Catalog.SchemaOf(sDb)) + "; COMMENT ON SCHEMA " + Translator.Q(Catalog.SchemaOf(sDb)) + " IS " + Translator.Literal(sDb));
                        break;
                    }
                case DropDatabaseStatement dd:
                    foreach (Identifier i in dd.Databases)
                    {
                        if (!Catalog.DatabaseExists(pg, i.Value)) { if (!dd.IsIfExists) throw new SqlError(3701, "Cannot drop the database '" + i.Value + "', because it does not exist or you do not have permission."); continue; }
                        Catalog.Exec(pg, "DROP SCHEMA " + Translator.Q(Catalog.SchemaOf(i.Value)) + " CASCADE; DELETE FROM public.phx_procs WHERE db = " + Translator.Literal(Catalog.SchemaOf(i.Value)));
                    }
                    break;
                case ProcedureStatementBody pb: if (!bFmtOnly) SaveRoutine(pb.ProcedureReference.Name, s); break;
                case FunctionStatementBody fb: if (!bFmtOnly) SaveRoutine(fb.Name, s); break;
                case DropProcedureStatement dp:
                    foreach (SchemaObjectName n in dp.Objects) DropRoutine(n);
                    break;
                case DropFunctionStatement df:
                    foreach (SchemaObjectName n in df.Objects) DropRoutine(n);
                    break;
                case BackupDatabaseStatement bd: if (!bFmtOnly) BackupDatabase(bd, c); break;
                case RestoreStatement rs: Restore(rs, c); break;
                case InsertBulkStatement ib: InsertBulk(ib, c); break;
                default:
                    if (bFmtOnly) break;
                    {
                        Translator t = T(c);
                        NonQuery(t.Sql(s));
                        if (s is CreateViewStatement || s is AlterViewStatement || s is CreateOrAlterViewStatement) ViewComments((ViewStatementBody)s, t);
                    }
                    break;
            }
            return true;
        }

        void Use(string sDb)
        {
            if (!Catalog.DatabaseExists(pg, sDb)) throw new SqlError(911, "Database '" + sDb + "' does not exist. Make sure that the name is entered correctly.");
            string sOld = sDatabase;
            SetDatabase(sDb);
            w.EnvChange(1, sDatabase, sOld);
            w.Message(false, 5701, 0, "Changed database context to '" + sDatabase + "'.");
        }

        // After SET IDENTITY_INSERT ... OFF the identity goes on from the highest value.
        void IdentityCatchUp(string sTable)
        {
            NonQuery("SELECT setval(pg_get_serial_sequence('" + sTable.Replace("'", "''") + "', a.attname), greatest(coalesce((SELECT max(x) FROM (SELECT (row_to_json(t)->>a.attname)::bigint AS x FROM "
                + sTable + " t) m), 0), 1), (SELECT count(*) > 0 FROM " + sTable + ")) FROM pg_attribute a WHERE a.attrelid = '" + sTable.Replace("'", "''") + "'::regclass AND a.attidentity <> ''");
        }

        void ViewComments(ViewStatementBody v, Translator t)
        {
            string sView = t.Name(v.SchemaObjectName);
            string sSql = "COMMENT ON VIEW " + sView + " IS " + Translator.Literal(v.SchemaObjectName.BaseIdentifier.Value);
            foreach (var kv in t.aNames) sSql += "; DO $$ BEGIN IF EXISTS (SELECT 1 FROM pg_attribute WHERE attrelid = '" + sView.Replace("'", "''") + "'::regclass AND attname = "
                + Translator.Literal(kv.Key) + ") THEN COMMENT ON COLUMN " + sView + "." + Translator.Q(kv.Key) + " IS " + Translator.Literal(kv.Value).Replace("$", "") + "; END IF; END $$";
            NonQuery(sSql);
        }

        string RoutineDb(SchemaObjectName n)
        {
            return Catalog.SchemaOf(n.DatabaseIdentifier != null && n.DatabaseIdentifier.Value != "" ? n.DatabaseIdentifier.Value : sDatabase);
        }

        void SaveRoutine(SchemaObjectName n, TSqlStatement s)
        {
            string sText = string.Concat(s.ScriptTokenStream.Skip(s.FirstTokenIndex).Take(s.LastTokenIndex - s.FirstTokenIndex + 1).Select(t => t.Text));
            using (NpgsqlCommand cmd = new NpgsqlCommand("INSERT INTO public.phx_procs (db, name, definition) VALUES ($1, $2, $3) ON CONFLICT (db, name) DO UPDATE SET definition = excluded.definition", pg))
            {
                cmd.Parameters.AddWithValue(RoutineDb(n)); cmd.Parameters.AddWithValue(n.BaseIdentifier.Value.ToLowerInvariant()); cmd.Parameters.AddWithValue(sText);
                PgRun(() => cmd.ExecuteNonQuery());
            }
        }

        void DropRoutine(SchemaObjectName n)
        {
            using (NpgsqlCommand cmd = new NpgsqlCommand("DELETE FROM public.phx_procs WHERE db = $1 AND name = $2", pg))
            {
                cmd.Parameters.AddWithValue(RoutineDb(n)); cmd.Parameters.AddWithValue(n.BaseIdentifier.Value.ToLowerInvariant());
                PgRun(() => cmd.ExecuteNonQuery());
            }
        }

        // SELECT @v = expr FROM ...: SQL Server assigns row by row, so @v = @v + x accumulates over the rows. Where an
        // expression reads a variable being set, each row is read on its own with the variables as they then stand.
        void AssignSelect(QuerySpecification q, Exec c)
        {
            List<SelectSetVariable> a = q.SelectElements.OfType<SelectSetVariable>().ToList();
            foreach (SelectSetVariable e in a)
                if (!c.aVars.ContainsKey(e.Variable.Name)) throw new SqlError(137, "Must declare the scalar variable \"" + e.Variable.Name + "\".", 15);
            Translator t = T(c);
            string sFrom = "";
            foreach (TSqlFragment f in new TSqlFragment[] { q.FromClause, q.WhereClause, q.GroupByClause, q.HavingClause })
                if (f != null) sFrom += " " + t.Sql(f);
            string sOrder = q.OrderByClause == null ? "" : " " + t.Sql(q.OrderByClause);
            string sTop = q.TopRowFilter == null ? null : t.Sql(q.TopRowFilter.Expression);
            HashSet<string> aSet = new HashSet<string>(a.Select(e => e.Variable.Name), StringComparer.OrdinalIgnoreCase);
            bool bRowByRow = a.Any(e => VariablesIn(e.Expression).Overlaps(aSet));
            long iRows = 1;
            if (bRowByRow)
                using (NpgsqlCommand cmd = new NpgsqlCommand("SELECT count(*) FROM (SELECT 1" + sFrom + (sTop == null ? "" : " LIMIT (" + sTop + ")") + ") phx_rows", pg))
                    iRows = System.Convert.ToInt64(PgRun(() => cmd.ExecuteScalar(), cmd.CommandText));
            for (long iRow = 0; iRow < iRows; iRow++)
            {
                string sSql = "SELECT " + string.Join(", ", a.Select(e => T(c).Sql(e.Expression))) + sFrom + sOrder
                    + (bRowByRow ? " OFFSET " + iRow + " LIMIT 1" : sTop == null ? "" : " LIMIT (" + sTop + ")");
                using (NpgsqlCommand cmd = new NpgsqlCommand(sSql, pg))
                    PgRun(() =>
                    {
                        using (NpgsqlDataReader r = cmd.ExecuteReader())
                            while (r.Read())
                                for (int i = 0; i < a.Count; i++) c.aVars[a[i].Variable.Name].oValue = r.IsDBNull(i) ? null : r.GetValue(i);
                        return 0;
                    }, sSql);
            }
        }

        static HashSet<string> VariablesIn(TSqlFragment f)
        {
            HashSet<string> a = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
            f.Accept(new VariableCollector { a = a });
            return a;
        }

        class VariableCollector : TSqlFragmentVisitor
        {
            public HashSet<string> a;
            public override void ExplicitVisit(VariableReference v) { a.Add(v.Name); }
        }

        public static TdsType TdsTypeOf(DataTypeReference dt)
        {
            string s = dt.Name.BaseIdentifier.Value.ToLowerInvariant();
            IList<Literal> p = (dt as ParameterizedDataTypeReference)?.Parameters ?? new List<Literal>();
            int iLen = p.Count == 0 ? 1 : p[0] is MaxLiteral ? -1 : int.Parse(p[0].Value);
            switch (s)
            {
                case "int": return TdsType.Int(4);
                case "bigint": return TdsType.Int(8);
                case "smallint": return TdsType.Int(2);
                case "tinyint": return TdsType.Int(1);
                case "bit": return TdsType.Bit();
                case "decimal": case "numeric": return TdsType.Decimal(p.Count > 0 ? int.Parse(p[0].Value) : 18, p.Count > 1 ? int.Parse(p[1].Value) : 0);
                // money and smallmoney share one type here. In SQL Server, smallmoney has 4-byte
                // storage and a smaller range.
                case "money": case "smallmoney": return TdsType.Money();
                case "float": return TdsType.Float();
                case "real": return TdsType.Real();
                // Four SQL Server types share one type here. SQL Server keeps datetime,
                // smalldatetime, datetime2 and datetimeoffset apart, each with its own range and
                // precision, and only datetimeoffset keeps a time-zone offset.
                case "datetime": case "smalldatetime": case "datetime2": case "datetimeoffset": return TdsType.DateTime();
                case "date": return TdsType.Date();
                case "time": return TdsType.Time();
                case "uniqueidentifier": return TdsType.Guid();
                // With no length given, timestamp and rowversion get length 1 here, since iLen
                // falls back to 1. SQL Server's timestamp and rowversion are always 8 bytes.
                case "binary": case "varbinary": case "image": case "timestamp": case "rowversion": return TdsType.VarBinary(s == "image" ? -1 : iLen);
                case "text": case "ntext": case "xml": return TdsType.NVarChar(-1);
                case "sysname": return TdsType.NVarChar(128);
                // Any type not listed, including char and varchar, becomes nvarchar here. SQL
                // Server keeps the non-Unicode character types distinct.
                default: return TdsType.NVarChar(iLen);
            }
        }

        // EXEC proc args / EXEC (string).
        void ExecuteStatement(ExecuteStatement es, Exec c)
        {
            ExecutableEntity e = es.ExecuteSpecification.ExecutableEntity;
            if (e is ExecutableStringList sl)
            {
                string sSql = string.Concat(sl.Strings.Select(v => System.Convert.ToString(Eval(v, c))));
                RunStatements(Parse(sSql).Batches.SelectMany(b => b.Statements), new Exec { bInProc = true });
                return;
            }
            ExecutableProcedureReference pr = (ExecutableProcedureReference)e;
            string sName = pr.ProcedureReference.ProcedureVariable != null ? System.Convert.ToString(Eval(pr.ProcedureReference.ProcedureVariable, c))
                : string.Join(".", pr.ProcedureReference.ProcedureReference.Name.Identifiers.Select(i => i.Value));
            List<Variable> aArgs = new List<Variable>();
            List<string> aBack = new List<string>();
            foreach (ExecuteParameter p in pr.Parameters)
            {
                Variable v = new Variable { sName = p.Variable?.Name ?? "", bOutput = p.IsOutput };
                if (p.ParameterValue is VariableReference vr && c.aVars.TryGetValue(vr.Name, out Variable src))
                { v.oValue = src.oValue; v.oType = src.oType; }
                else if (p.ParameterValue is ColumnReferenceExpression cr && cr.ColumnType == ColumnType.Regular && cr.MultiPartIdentifier.Identifiers.Count == 1)
                    v.oValue = cr.MultiPartIdentifier.Identifiers[0].Value;  // a bare word is a string here
                else if (p.ParameterValue is DefaultLiteral) continue;
                else v.oValue = Eval(p.ParameterValue, c);
                if (v.oType == null) v.oType = TdsType.NVarChar(-1);
                aArgs.Add(v);
                aBack.Add(p.IsOutput && p.ParameterValue is VariableReference vr2 ? vr2.Name : null);
            }
            int iStatus = CallProcedure(sName, aArgs, false);
            for (int i = 0; i < aArgs.Count; i++) if (aBack[i] != null) c.aVars[aBack[i]].oValue = aArgs[i].oValue;
            if (es.ExecuteSpecification.Variable != null && c.aVars.TryGetValue(es.ExecuteSpecification.Variable.Name, out Variable rv)) rv.oValue = iStatus;
        }

        static string[] SplitName(string s)
        {
            return Regex.Matches(s, @"\[(?:[^\]]|\]\])*\]|""[^""]*""|[^.]+|(?<=\.)(?=\.)").Select(m => m.Value.Trim().TrimStart('[', '"').TrimEnd(']', '"').Replace("]]", "]")).ToArray();
        }

        // A procedure called by RPC or EXEC: server procedures first, then the database's own.
        public int CallProcedure(string sFullName, List<Variable> aArgs, bool bRpc)
        {
            string[] aParts = SplitName(sFullName);
            string sName = aParts.Last().ToLowerInvariant();
            if (aProcs == null)
            {
                Dictionary<string, MethodInfo> d = new Dictionary<string, MethodInfo>();
                foreach (Type t in typeof(Session).Assembly.GetTypes())
                    foreach (MethodInfo m in t.GetMethods(BindingFlags.Static | BindingFlags.Public | BindingFlags.NonPublic))
                        foreach (ServerProcAttribute a in m.GetCustomAttributes<ServerProcAttribute>()) d[a.sName.ToLowerInvariant()] = m;
                aProcs = d;
            }
            Exec c = new Exec { bInProc = true };
            if (aProcs.TryGetValue(sName, out MethodInfo mi))
            {
                sCurrentProc = sName;
                try { return (int)mi.Invoke(null, new object[] { this, c, aArgs }); }
                catch (TargetInvocationException ex) { throw ex.InnerException; }
            }
            string sDb = Catalog.SchemaOf(aParts.Length >= 3 && aParts[0] != "" ? aParts[0] : sDatabase);
            string sDef;
            using (NpgsqlCommand cmd = new NpgsqlCommand("SELECT definition FROM public.phx_procs WHERE db = $1 AND name = $2", pg))
            {
                cmd.Parameters.AddWithValue(sDb); cmd.Parameters.AddWithValue(sName);
                sDef = PgRun(() => cmd.ExecuteScalar()) as string;
            }
            if (sDef == null) throw new SqlError(2812, "Could not find stored procedure '" + sFullName + "'.");
            ProcedureStatementBody body = Parse(sDef).Batches[0].Statements[0] as ProcedureStatementBody;
            if (body == null) throw new SqlError(2812, "Could not find stored procedure '" + sFullName + "'.");
            // Arguments that match no parameter, by name or by position, are dropped here without
            // notice. SQL Server rejects a call with too many arguments or with an unknown
            // parameter name.
            for (int i = 0; i < body.Parameters.Count; i++)
            {
                ProcedureParameter p = body.Parameters[i];
                string sParam = p.VariableName.Value;
                Variable a = aArgs.FirstOrDefault(x => string.Equals(x.sName, sParam, StringComparison.OrdinalIgnoreCase))
                    ?? (i < aArgs.Count && string.IsNullOrEmpty(aArgs[i].sName) ? aArgs[i] : null);
                Variable v = new Variable { sName = sParam, oType = TdsTypeOf(p.DataType), oValue = a != null ? a.oValue : p.Value != null ? Eval(p.Value, c) : null };
                // as SQL Server converts '' for a parameter of a number or datetime type
                if (v.oValue is string sArg && sArg.Trim() == "" && v.oType.iType == 0x6F) v.oValue = new DateTime(1900, 1, 1);
                else if (v.oValue is string sArg2 && sArg2.Trim() == "" && (v.oType.iType == 0x26 || v.oType.iType == 0x68 || v.oType.iType == 0x6E || v.oType.iType == 0x6D)) v.oValue = 0;
                if (a == null && p.Value == null) throw new SqlError(201, "Procedure or function '" + sName + "' expects parameter '" + sParam + "', which was not supplied.");
                c.aVars[sParam] = v;
            }
            string sOldDb = sDatabase;
            bool bSwitch = !string.Equals(Catalog.SchemaOf(sDatabase), sDb, StringComparison.Ordinal);
            if (bSwitch) SetDatabase(sDb);
            bool[] aKeep = { bFmtOnly, bNoBrowse, bNoCount };
            try { RunStatements(body.StatementList.Statements, c); }
            finally { if (bSwitch) SetDatabase(sOldDb); bFmtOnly = aKeep[0]; bNoBrowse = aKeep[1]; bNoCount = aKeep[2]; }
            for (int i = 0; i < body.Parameters.Count; i++)
            {
                string sParam = body.Parameters[i].VariableName.Value;
                Variable a = aArgs.FirstOrDefault(x => string.Equals(x.sName, sParam, StringComparison.OrdinalIgnoreCase))
                    ?? (i < aArgs.Count && string.IsNullOrEmpty(aArgs[i].sName) ? aArgs[i] : null);
                if (a != null && a.bOutput) a.oValue = c.aVars[sParam].oValue;
            }
            return c.iReturn;
        }

        [ServerProc("sp_executesql")]
        static int SpExecuteSql(Session s, Exec c, List<Variable> aArgs)
        {
            if (aArgs.Count == 0) return 0;
            // The second argument, the parameter definitions, is skipped and never checked here,
            // and the remaining arguments are bound only by their own names. SQL Server uses the
            // definitions to declare and type each parameter and rejects arguments they don't
            // declare.
            foreach (Variable v in aArgs.Skip(2)) c.aVars[v.sName] = v;
            bool[] aKeep = { s.bFmtOnly, s.bNoBrowse, s.bNoCount };
            try { s.RunStatementsOf(System.Convert.ToString(aArgs[0].oValue), c); }
            finally { s.bFmtOnly = aKeep[0]; s.bNoBrowse = aKeep[1]; s.bNoCount = aKeep[2]; }
            return 0;
        }

        public void RunStatementsOf(string sSql, Exec c)
        {
            RunStatements(Parse(sSql).Batches.SelectMany(b => b.Statements), c);
        }

        [ServerProc("sp_reset_connection")]
        static int SpReset(Session s, Exec c, List<Variable> aArgs) { s.ResetConnection(); return 0; }
    }
}
