// Stands in for Microsoft SQL Server: one client connection (PRELOGIN, LOGIN7, SQL batch, RPC, transaction
// manager requests, attention, bulk load), each with its own PostgreSQL connection.
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.Linq;
using System.Net.Sockets;
using System.Text;
using Npgsql;

namespace PhxSqlServer
{
    // A T-SQL variable or parameter: its value (.NET) and its SQL Server type.
    public class Variable
    {
        public object oValue;
        public TdsType oType;
        public bool bOutput;
        public string sName;
    }

    public partial class Session
    {
        public static readonly ConcurrentDictionary<int, Session> aSessions = new ConcurrentDictionary<int, Session>();
        readonly TcpClient oClient;
        TdsStream oTds;
        public NpgsqlConnection pg;
        public int iSpid;
        public string sDatabase = "master", sLoginDatabase = "master", sUser = "", sAppName = "", sHostName = "";
        public DateTime dtLogin = DateTime.Now;
        public bool bFmtOnly, bNoBrowse, bNoCount;
        public int iTranCount;
        public long iTranId;
        public TdsWriter w = new TdsWriter();

        public Session(TcpClient c) { oClient = c; iSpid = Program.NextSpid(); }

        public void Run()
        {
            try
            {
                oTds = new TdsStream(oClient.GetStream());
                while (true)
                {
                    int iType = oTds.ReadMessage(out byte[] a, out int iStatus);
                    if (iType < 0) break;
                    w = new TdsWriter();
                    // Both reset bits lead to the same reset here, and that reset also rolls back
                    // an open transaction. SQL Server keeps the transaction when the
                    // skip-transaction bit (0x10) is the one set.
                    if ((iStatus & 0x08) != 0 || (iStatus & 0x10) != 0) ResetConnection();
                    switch (iType)
                    {
                        case 0x12: PreLogin(); break;
                        case 0x10: if (!Login(a)) { Send(); return; } break;
                        case 0x01: SqlBatch(a); break;
                        case 0x03: Rpc(a); break;
                        case 0x0E: TransactionManager(a); break;
                        case 0x06: w.Done(0xFD, 0x20, 0, 0); break;
                        case 0x07: BulkLoad(a); break;
                        default: w.Message(true, 50000, 16, "Unsupported request"); w.Done(0xFD, 2, 0, 0); break;
                    }
                    Send();
                }
            }
            catch (Exception ex) { Console.Error.WriteLine("session " + iSpid + ": " + ex); }
            finally { Close(); try { oClient.Close(); } catch { } }
        }

        void Send() { if (w.Length > 0) oTds.WriteMessage(4, w.ToArray()); }

        public void Close()
        {
            aSessions.TryRemove(iSpid, out _);
            Unregister();
            try { pg?.Dispose(); } catch { }
            pg = null;
        }

        void PreLogin()
        {
            // VERSION, ENCRYPTION (not supported), INSTOPT, THREADID, MARS
            byte[][] aOpts = { new byte[] { 16, 0, 0x07, 0xD0, 0, 0 }, new byte[] { 2 }, new byte[] { 0 }, BitConverter.GetBytes(iSpid), new byte[] { 0 } };
            TdsWriter p = new TdsWriter();
            int iOff = aOpts.Length * 5 + 1;
            for (int i = 0; i < aOpts.Length; i++)
            {
                p.U8(i); p.U8(iOff >> 8); p.U8(iOff); p.U8(aOpts[i].Length >> 8); p.U8(aOpts[i].Length);
                iOff += aOpts[i].Length;
            }
            p.U8(0xFF);
            foreach (byte[] b in aOpts) p.Raw(b);
            w = p;
        }

        static string LoginString(byte[] a, int iPos)
        {
            int iOff = BitConverter.ToUInt16(a, iPos), iLen = BitConverter.ToUInt16(a, iPos + 2);
            return Encoding.Unicode.GetString(a, iOff, iLen * 2);
        }

        bool Login(byte[] a)
        {
            int iPacket = BitConverter.ToInt32(a, 8);
            sHostName = LoginString(a, 36);
            sUser = LoginString(a, 40);
            int iPwOff = BitConverter.ToUInt16(a, 44), iPwLen = BitConverter.ToUInt16(a, 46);
            byte[] aPw = new byte[iPwLen * 2];
            for (int i = 0; i < aPw.Length; i++) { byte b = (byte)(a[iPwOff + i] ^ 0xA5); aPw[i] = (byte)((b << 4) | (b >> 4)); }
            string sPassword = Encoding.Unicode.GetString(aPw);
            sAppName = LoginString(a, 48);
            string sDb = LoginString(a, 68);
            // Only the login sa with the configured password gets in. SQL Server accepts any login
            // defined on the server and also offers integrated authentication.
            if (!string.Equals(sUser, "sa", StringComparison.OrdinalIgnoreCase) || sPassword != Program.oSettings.sSaPassword)
            {
                w.Message(true, 18456, 14, "Login failed for user '" + sUser + "'.", "", 1, 1);
                w.Done(0xFD, 2, 0, 0);
                return false;
            }
            if (sDb == "") sDb = "master";
            try { Connect(sDb); }
            catch (Exception ex)
            {
                w.Message(true, 4060, 11, "Cannot open database \"" + sDb + "\" requested by the login. The login failed.");
                w.Message(true, 18456, 14, "Login failed for user '" + sUser + "'.");
                w.Done(0xFD, 2, 0, 0);
                Console.Error.WriteLine(ex.Message);
                return false;
            }
            sLoginDatabase = sDatabase;
            if (iPacket >= 512 && iPacket <= 32767) oTds.iPacketSize = iPacket;
            w.EnvChange(1, sDatabase, "master");
            w.EnvChangeBytes(7, TdsWriter.aCollation, new byte[0]);
            w.EnvChange(2, "us_english", "");
            w.EnvChange(4, oTds.iPacketSize.ToString(), "4096");
            // The LOGINACK always names TDS 7.4 and a fixed server version, whatever version the
            // client's LOGIN7 asked for. SQL Server answers with the highest TDS version that both
            // sides support.
            w.Token(0xAD, t =>
            {
                t.U8(1); t.U8(0x74); t.U8(0); t.U8(0); t.U8(4);
                t.BVarChar("Microsoft SQL Server"); t.U8(16); t.U8(0); t.U8(0x07); t.U8(0xD0);
            });
            w.Done(0xFD, 0, 0, 0);
            dtLogin = DateTime.Now;
            aSessions[iSpid] = this;
            Register();
            return true;
        }

        // Opens the PostgreSQL connection with the database's schema first on the search path.
        public void Connect(string sDb)
        {
            pg = Catalog.Open();
            if (!Catalog.DatabaseExists(pg, sDb)) throw new Exception("no database " + sDb);
            SetDatabase(sDb);
        }

        public void SetDatabase(string sDb)
        {
            Catalog.Exec(pg, "SET search_path TO \"" + Catalog.SchemaOf(sDb).Replace("\"", "\"\"") + "\", public");
            sDatabase = DatabaseName(sDb);
        }

        // The database's name as it was created (its schema's comment), else as given.
        string DatabaseName(string sDb)
        {
            using (NpgsqlCommand cmd = new NpgsqlCommand("SELECT obj_description(oid, 'pg_namespace') FROM pg_namespace WHERE nspname = $1", pg))
            {
                cmd.Parameters.AddWithValue(Catalog.SchemaOf(sDb));
                return cmd.ExecuteScalar() as string ?? sDb;
            }
        }

        // A rollback in PostgreSQL also undoes SET: the database's search path is set again after one.
        public void KeepDatabase()
        {
            if (pg != null) Catalog.Exec(pg, "SET search_path TO \"" + Catalog.SchemaOf(sDatabase).Replace("\"", "\"\"") + "\", public");
        }

        void ResetConnection()
        {
            bFmtOnly = bNoBrowse = bNoCount = false;
            if (iTranCount > 0) { try { Catalog.Exec(pg, "ROLLBACK"); KeepDatabase(); } catch { } iTranCount = 0; }
            if (pg != null && !string.Equals(sDatabase, sLoginDatabase, StringComparison.OrdinalIgnoreCase)) SetDatabase(sLoginDatabase);
        }

        void SqlBatch(byte[] a)
        {
            TdsReader r = new TdsReader(a);
            r.SkipAllHeaders();
            string sSql = Encoding.Unicode.GetString(a, r.i, a.Length - r.i);
            if (Environment.GetEnvironmentVariable("PHX_SQL_LOG") != null) Console.Error.WriteLine("batch " + iSpid + ": " + sSql);
            RunBatch(sSql, new Dictionary<string, Variable>(StringComparer.OrdinalIgnoreCase), false);
            w.Done(0xFD, bBatchError ? 2 : 0, 0, 0);
        }

        void TransactionManager(byte[] a)
        {
            TdsReader r = new TdsReader(a);
            r.SkipAllHeaders();
            int iReq = r.U16();
            try
            {
                if (iReq == 5) { BeginTran(); }
                else if (iReq == 7 || iReq == 8)
                {
                    byte[] aOld = BitConverter.GetBytes(iTranId);
                    if (iTranCount > 0) Catalog.Exec(pg, iReq == 7 ? "COMMIT" : "ROLLBACK");
                    if (iTranCount > 0 && iReq == 8) KeepDatabase();
                    iTranCount = 0;
                    w.EnvChangeBytes(iReq == 7 ? 9 : 10, new byte[0], aOld);
                    // The transaction name is read and then dropped, so a rollback that names a
                    // savepoint undoes the whole transaction. SQL Server rolls back only to that
                    // savepoint.
                    r.BVarChar();
                    if (!r.Eof && r.U8() == 1) BeginTran();
                }
                else if (iReq == 9) { Catalog.Exec(pg, "SAVEPOINT \"" + r.BVarChar() + "\""); }
                w.Done(0xFD, 0, 0, 0);
            }
            catch (Exception ex) { w.Message(true, 50000, 16, ex.Message); w.Done(0xFD, 2, 0, 0); }
        }

        public void BeginTran()
        {
            if (iTranCount == 0)
            {
                Catalog.Exec(pg, "BEGIN");
                iTranId = ((long)iSpid << 32) + Environment.TickCount;
                w.EnvChangeBytes(8, BitConverter.GetBytes(iTranId), new byte[0]);
            }
            iTranCount++;
        }

        public void EndTran(bool bCommit)
        {
            // A rollback with no open transaction also gets number 3902 and this COMMIT text. SQL
            // Server reports 3903 with a ROLLBACK message instead.
            if (iTranCount == 0) throw new SqlError(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.");
            if (bCommit && iTranCount > 1) { iTranCount--; return; }
            Catalog.Exec(pg, bCommit ? "COMMIT" : "ROLLBACK");
            if (!bCommit) KeepDatabase();
            iTranCount = 0;
            w.EnvChangeBytes(bCommit ? 9 : 10, new byte[0], BitConverter.GetBytes(iTranId));
        }

        void Rpc(byte[] a)
        {
            TdsReader r = new TdsReader(a);
            r.SkipAllHeaders();
            while (!r.Eof)
            {
                int iNameLen = r.U16();
                string sProc = iNameLen == 0xFFFF ? ProcById(r.U16()) : r.Ucs2(iNameLen);
                // The RPC option flags are read and ignored. SQL Server acts on them, for example
                // on with-recompile and no-metadata.
                r.U16();
                List<Variable> aArgs = new List<Variable>();
                while (!r.Eof && r.a[r.i] != 0x80 && r.a[r.i] != 0xFF)
                {
                    Variable v = new Variable { sName = r.BVarChar() };
                    v.bOutput = (r.U8() & 1) != 0;
                    v.oValue = TdsParam.Read(r, out v.oType);
                    aArgs.Add(v);
                }
                bBatchError = false;
                int iStatus = 0;
                if (Environment.GetEnvironmentVariable("PHX_SQL_LOG") != null) Console.Error.WriteLine("rpc " + iSpid + ": " + sProc + " " + string.Join(", ", aArgs.Select(v => v.sName + "=" + v.oValue)));
                try { iStatus = CallProcedure(sProc, aArgs, true); }
                catch (Exception ex) { ReportError(ex); }
                w.U8(0x79); w.I32(iStatus);
                for (int i = 0; i < aArgs.Count; i++)
                    if (aArgs[i].bOutput)
                    {
                        Variable v = aArgs[i];
                        w.U8(0xAC); w.U16(i); w.BVarChar(v.sName); w.U8(1); w.I32(0); w.U16(1);
                        w.TypeInfo(v.oType); w.Value(v.oType, TdsParam.Coerce(v.oValue, v.oType));
                    }
                w.Done(0xFE, bBatchError ? 2 : 0, 0, 0);
                if (!r.Eof) r.U8();
            }
        }

        static string ProcById(int iId)
        {
            switch (iId)
            {
                case 10: return "sp_executesql";
                case 11: return "sp_prepare";
                case 12: return "sp_execute";
                case 13: return "sp_prepexec";
                case 15: return "sp_unprepare";
                // Ids 1 to 9 (the sp_cursor procedures) and 14 (sp_prepexecrpc) are also known to
                // SQL Server by id. Here they reach CallProcedure only as sp_ followed by the
                // number.
                default: return "sp_" + iId;
            }
        }
    }

    // An error to answer with SQL Server's number.
    public class SqlError : Exception
    {
        public int iNumber, iClass;
        public SqlError(int iNum, string sMessage, int iCls = 16) : base(sMessage) { iNumber = iNum; iClass = iCls; }
    }
}
