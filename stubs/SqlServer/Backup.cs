// Stands in for Microsoft SQL Server: BACKUP DATABASE and RESTORE (HEADERONLY, FILELISTONLY, DATABASE ... WITH MOVE,
// REPLACE). A backup file is the stand-in's own: a few header lines naming the database, the pg_dump of its schema,
// and its stored procedures and extended properties; RESTORE runs it through psql in one transaction under any name.
// At start, seed backups are made from T-SQL scripts (setting seed-backups) when absent or older than the script.
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Text;
using Microsoft.SqlServer.TransactSql.ScriptDom;
using Npgsql;

namespace PhxSqlServer
{
    public partial class Session
    {
        const string sPgBin = "/usr/lib/postgresql/15/bin/";

        static void RunPgTool(string sTool, params string[] aArgs)
        {
            NpgsqlConnectionStringBuilder b = new NpgsqlConnectionStringBuilder(Catalog.sPg);
            ProcessStartInfo psi = new ProcessStartInfo(sPgBin + sTool) { RedirectStandardError = true, RedirectStandardOutput = true, UseShellExecute = false };
            foreach (string s in new[] { "-h", b.Host, "-p", b.Port.ToString(), "-U", b.Username, "-d", b.Database }.Concat(aArgs)) psi.ArgumentList.Add(s);
            if (b.Password != null) psi.Environment["PGPASSWORD"] = b.Password;
            using (Process p = Process.Start(psi))
            {
                var tOut = p.StandardOutput.ReadToEndAsync();
                string sErr = p.StandardError.ReadToEnd();
                p.WaitForExit();
                if (p.ExitCode != 0) throw new SqlError(3013, sTool + " failed: " + sErr.Trim());
            }
        }

        string DevicePath(IList<DeviceInfo> a, Exec c)
        {
            if (a.Count == 0 || a[0].PhysicalDevice == null) throw new SqlError(3206, "No entry in sysdevices for backup device. Update sysdevices and rerun statement.");
            return ServerCatalog.HostPath(System.Convert.ToString(Eval(a[0].PhysicalDevice, c)));
        }

        string DbName(IdentifierOrValueExpression e, Exec c)
        {
            return e.Identifier != null ? e.Identifier.Value : System.Convert.ToString(Eval(e.ValueExpression, c));
        }

        void BackupDatabase(BackupDatabaseStatement bd, Exec c)
        {
            string sDb = DbName(bd.DatabaseName, c);
            if (!Catalog.DatabaseExists(pg, sDb)) throw new SqlError(911, "Database '" + sDb + "' does not exist. Make sure that the name is entered correctly.");
            // The statement's WITH options are not read: SQL Server appends a backup set to the
            // file unless INIT is given and writes a differential for DIFFERENTIAL, while here the
            // file is replaced by a full backup every time.
            BackupTo(Catalog.SchemaOf(sDb), DevicePath(bd.Devices, c), DatabaseName(sDb));
            w.Message(false, 3014, 0, "BACKUP DATABASE successfully processed.");
        }

        // Writes the backup file: header, pg_dump of the schema, then its procedures and properties as psql lines.
        public void BackupTo(string sSchema, string sFile, string sDbName)
        {
            string sPart = sFile + ".part";
            RunPgTool("pg_dump", "-n", "\"" + sSchema + "\"", "--no-owner", "--no-privileges", "-f", sPart);
            StringBuilder sb = new StringBuilder();
            sb.Append("-- PHX SQL Server stand-in backup\n-- database: " + sDbName + "\n-- schema: " + sSchema + "\n-- date: " + DateTime.Now.ToString("s") + "\n");
            sb.Append(File.ReadAllText(sPart));
            using (NpgsqlCommand cmd = new NpgsqlCommand("SELECT 'INSERT INTO public.phx_procs (db, name, definition) VALUES (:''phx_db'', ' || quote_literal(name) || ', ' || quote_literal(definition) || ');' "
                + "FROM public.phx_procs WHERE db = $1 UNION ALL SELECT 'INSERT INTO public.phx_extprops VALUES (:''phx_db'', ' || class || ', ' || major_id || ', ' || minor_id || ', ' "
                + "|| quote_literal(name) || ', ' || quote_nullable(value) || ');' FROM public.phx_extprops WHERE db = $1", pg))
            {
                cmd.Parameters.AddWithValue(sSchema);
                using (NpgsqlDataReader r = cmd.ExecuteReader()) while (r.Read()) sb.Append(r.GetString(0)).Append('\n');
            }
            File.WriteAllText(sPart, sb.ToString());
            File.Move(sPart, sFile, true);
        }

        // The header lines of a backup file: database, schema.
        static Dictionary<string, string> BackupHeader(string sFile)
        {
            if (!File.Exists(sFile)) throw new SqlError(3201, "Cannot open backup device '" + sFile + "'. Operating system error 2(The system cannot find the file specified.).");
            Dictionary<string, string> d = new Dictionary<string, string>();
            foreach (string s in File.ReadLines(sFile).Take(4))
            {
                int p = s.IndexOf(": ");
                if (s.StartsWith("-- ") && p > 0) d[s.Substring(3, p - 3)] = s.Substring(p + 2);
            }
            if (!d.ContainsKey("database") || !d.ContainsKey("schema"))
                throw new SqlError(3241, "The media family on device '" + sFile + "' is incorrectly formed. SQL Server cannot process this media family.");
            return d;
        }

        void Restore(RestoreStatement rs, Exec c)
        {
            string sFile = DevicePath(rs.Devices, c);
            Dictionary<string, string> h = BackupHeader(sFile);
            string sDb = h["database"];
            switch (rs.Kind)
            {
                case RestoreStatementKind.HeaderOnly:
                    // SQL Server returns many more columns, read from the backup itself; here the
                    // row has 17 columns, and DatabaseVersion, CompatibilityLevel, UserName and
                    // Collation are fixed values.
                    Rows(c, new[] { "BackupName", "BackupDescription", "BackupType", "Compressed", "Position", "DeviceType", "UserName", "ServerName", "DatabaseName",
                        "DatabaseVersion", "DatabaseCreationDate", "BackupSize", "BackupStartDate", "BackupFinishDate", "CompatibilityLevel", "MachineName", "Collation" },
                        new[] { TdsType.NVarChar(128), TdsType.NVarChar(255), TdsType.Int(2), TdsType.Bit(), TdsType.Int(2), TdsType.Int(1), TdsType.NVarChar(128),
                            TdsType.NVarChar(128), TdsType.NVarChar(128), TdsType.Int(4), TdsType.DateTime(), TdsType.Decimal(20, 0), TdsType.DateTime(), TdsType.DateTime(),
                            TdsType.Int(1), TdsType.NVarChar(128), TdsType.NVarChar(128) },
                        new List<object[]> { new object[] { sDb + "-Full Database Backup", null, 1, false, 1, 2, "sa", Program.sServerName, sDb, 957,
                            File.GetCreationTime(sFile), new FileInfo(sFile).Length, File.GetLastWriteTime(sFile), File.GetLastWriteTime(sFile), 160, Program.sServerName,
                            "SQL_Latin1_General_CP1_CI_AS" } });
                    return;
                case RestoreStatementKind.FileListOnly:
                    Rows(c, new[] { "LogicalName", "PhysicalName", "Type", "FileGroupName", "Size", "MaxSize", "FileId", "BackupSizeInBytes", "IsReadOnly" },
                        new[] { TdsType.NVarChar(128), TdsType.NVarChar(260), TdsType.NVarChar(1), TdsType.NVarChar(128), TdsType.Decimal(20, 0), TdsType.Decimal(20, 0),
                            TdsType.Int(8), TdsType.Decimal(20, 0), TdsType.Bit() },
                        new List<object[]>
                        {
                            new object[] { sDb, Path.Combine(ServerCatalog.sDataDir, sDb + ".mdf"), "D", "PRIMARY", new FileInfo(sFile).Length, 35184372080640m, 1L, new FileInfo(sFile).Length, false },
                            new object[] { sDb + "_log", Path.Combine(ServerCatalog.sDataDir, sDb + "_log.ldf"), "L", null, 8388608, 2199023255552m, 2L, 0, false }
                        });
                    return;
                case RestoreStatementKind.Database:
                    break;
                default:
                    // RESTORE LOG, VERIFYONLY, LABELONLY and the other kinds that SQL Server runs
                    // fail here with error 3013.
                    throw new SqlError(3013, "RESTORE " + rs.Kind + " is not supported.");
            }
            string sTarget = rs.DatabaseName != null ? DbName(rs.DatabaseName, c) : sDb;
            string t = Catalog.SchemaOf(sTarget), sSrc = h["schema"], sTmp = "phx_restore_" + iSpid;
            // Of the options only REPLACE counts: WITH MOVE, which SQL Server uses to place the
            // data and log files, has no effect here.
            bool bReplace = rs.Options.Any(o => o.OptionKind == RestoreOptionKind.Replace);
            if (Catalog.DatabaseExists(pg, sTarget) && !bReplace)
                throw new SqlError(3154, "The backup set holds a backup of a database other than the existing '" + sTarget + "' database.");
            bool bSrcMoved = sSrc != t && Catalog.DatabaseExists(pg, sSrc);
            StringBuilder sb = new StringBuilder("SET client_min_messages = warning;\n");
            sb.Append("DROP SCHEMA IF EXISTS " + Translator.Q(t) + " CASCADE; DELETE FROM public.phx_procs WHERE db = " + Translator.Literal(t)
                + "; DELETE FROM public.phx_extprops WHERE db = " + Translator.Literal(t) + ";\n");
            if (bSrcMoved) sb.Append("ALTER SCHEMA " + Translator.Q(sSrc) + " RENAME TO " + Translator.Q(sTmp) + ";\n");
            sb.Append("\\i '" + sFile.Replace("'", "''") + "'\n");
            if (sSrc != t) sb.Append("ALTER SCHEMA " + Translator.Q(sSrc) + " RENAME TO " + Translator.Q(t) + ";\n");
            if (bSrcMoved) sb.Append("ALTER SCHEMA " + Translator.Q(sTmp) + " RENAME TO " + Translator.Q(sSrc) + ";\n");
            sb.Append("COMMENT ON SCHEMA " + Translator.Q(t) + " IS " + Translator.Literal(sTarget) + ";\n");
            string sScript = Path.Combine(Path.GetTempPath(), "phx-restore-" + iSpid + ".sql");
            File.WriteAllText(sScript, sb.ToString());
            try { RunPgTool("psql", "-X", "-q", "-1", "-v", "ON_ERROR_STOP=1", "-v", "phx_db=" + t, "-f", sScript); }
            finally { File.Delete(sScript); }
            w.Message(false, 3014, 0, "RESTORE DATABASE successfully processed.");
        }

        // Makes each seed backup ("file.bak=script.sql;...") in the backup folder from its script, run in a scratch database.
        // A script may name the database of an earlier one (the template's views read PHX_SHARED.dbo.USERS), as on a
        // server where the seeds are restored in that order: while it runs, such a database is there, restored from
        // its seed under its own name when the server has none, and dropped again afterwards.
        public static void MakeSeedBackups(string sList)
        {
            var lstEarlier = new List<KeyValuePair<string, string>>();
            foreach (string sPair in sList.Split(';', StringSplitOptions.RemoveEmptyEntries))
            {
                string[] kv = sPair.Split('=', 2);
                string sBak = Path.Combine(Program.oSettings.sBackupDir, kv[0].Trim()), sSql = kv[1].Trim(), sDb = Path.GetFileNameWithoutExtension(sSql);
                if (!File.Exists(sSql) || File.Exists(sBak) && File.GetLastWriteTimeUtc(sBak) >= File.GetLastWriteTimeUtc(sSql)) { lstEarlier.Add(new KeyValuePair<string, string>(sDb, sBak)); continue; }
                string sScratch = "phx_seed_" + sDb.ToLowerInvariant();
                string Drop(string sSchema) => "DROP SCHEMA IF EXISTS " + Translator.Q(sSchema) + " CASCADE; DELETE FROM public.phx_procs WHERE db = " + Translator.Literal(sSchema)
                    + "; DELETE FROM public.phx_extprops WHERE db = " + Translator.Literal(sSchema);
                var lstLent = new List<string>();
                Session s = new Session(null);
                s.Connect("master");
                try
                {
                    Catalog.Exec(s.pg, Drop(sScratch) + "; CREATE SCHEMA " + Translator.Q(sScratch));
                    foreach (var e in lstEarlier.Where(e => File.Exists(e.Value) && !Catalog.DatabaseExists(s.pg, e.Key)))
                    {
                        s.RunScript("RESTORE DATABASE [" + e.Key.Replace("]", "]]") + "] FROM DISK = N'" + e.Value.Replace("'", "''") + "'");
                        lstLent.Add(e.Key);
                    }
                    s.SetDatabase(sScratch);
                    s.RunScript(File.ReadAllText(sSql));
                    s.BackupTo(sScratch, sBak, sDb);
                    Console.WriteLine("seed backup " + sBak + " made from " + sSql);
                }
                finally { Catalog.Exec(s.pg, Drop(sScratch) + string.Concat(lstLent.Select(d => "; " + Drop(Catalog.SchemaOf(d))))); s.Close(); }
                lstEarlier.Add(new KeyValuePair<string, string>(sDb, sBak));
            }
        }
    }
}
