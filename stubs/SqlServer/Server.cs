// Stands in for Microsoft SQL Server: its catalog (sys.*, INFORMATION_SCHEMA, sysobjects/syscolumns/sysdatabases,
// extended properties, sys.dm_exec_sessions, SERVERPROPERTY) as views in the PostgreSQL schema "sys" over the
// stand-in's own storage, and the server procedures the callers use (xp_*, sp_rename, sp_*extendedproperty).
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using Microsoft.SqlServer.TransactSql.ScriptDom;
using Npgsql;

namespace PhxSqlServer
{
    public static class ServerCatalog
    {
        /// <summary>
        /// Every object and database here shows the server start time as its creation and
        /// modification date, schema_id is always 1, each database is ONLINE with recovery model
        /// SIMPLE and level 160, and each session's status is running; SQL Server reports the
        /// actual values.
        /// </summary>
        const string sViews = @"
CREATE SCHEMA IF NOT EXISTS sys;
CREATE TABLE IF NOT EXISTS public.phx_sessions (session_id int PRIMARY KEY, login_time timestamp(3), host_name text, program_name text, login_name text, database_id int);
TRUNCATE public.phx_sessions;
CREATE TABLE IF NOT EXISTS public.phx_extprops (db text, class int, major_id int, minor_id int, name text, value text, PRIMARY KEY (db, class, major_id, minor_id, name));
CREATE OR REPLACE FUNCTION public.phx_coltype(r oid, n int2) RETURNS text LANGUAGE sql STABLE AS $$
  SELECT coalesce(nullif(split_part(col_description(r, n), '|', 2), ''), (SELECT CASE t.typname WHEN 'int4' THEN 'int' WHEN 'int8' THEN 'bigint'
   WHEN 'int2' THEN 'smallint' WHEN 'bool' THEN 'bit' WHEN 'numeric' THEN 'decimal' WHEN 'float8' THEN 'float' WHEN 'float4' THEN 'real'
   WHEN 'timestamp' THEN 'datetime' WHEN 'timestamptz' THEN 'datetimeoffset' WHEN 'date' THEN 'date' WHEN 'time' THEN 'time'
   WHEN 'bytea' THEN 'varbinary(max)' WHEN 'uuid' THEN 'uniqueidentifier' ELSE 'nvarchar(max)' END
   FROM pg_attribute a JOIN pg_type t ON t.oid = a.atttypid WHERE a.attrelid = r AND a.attnum = n)) $$;
CREATE OR REPLACE FUNCTION public.phx_charlen(t text) RETURNS int LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE WHEN t !~* '^n?(var)?(char|binary)' THEN NULL WHEN t ~* '\(max\)' THEN -1 ELSE coalesce(substring(t from '\((\d+)')::int, 1) END $$;
CREATE OR REPLACE FUNCTION public.phx_xtype(t text) RETURNS int LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE split_part(lower(t), '(', 1) WHEN 'image' THEN 34 WHEN 'text' THEN 35 WHEN 'uniqueidentifier' THEN 36 WHEN 'date' THEN 40
   WHEN 'time' THEN 41 WHEN 'datetime2' THEN 42 WHEN 'datetimeoffset' THEN 43 WHEN 'tinyint' THEN 48 WHEN 'smallint' THEN 52 WHEN 'int' THEN 56
   WHEN 'smalldatetime' THEN 58 WHEN 'real' THEN 59 WHEN 'money' THEN 60 WHEN 'datetime' THEN 61 WHEN 'float' THEN 62 WHEN 'ntext' THEN 99
   WHEN 'bit' THEN 104 WHEN 'decimal' THEN 106 WHEN 'numeric' THEN 108 WHEN 'smallmoney' THEN 122 WHEN 'bigint' THEN 127 WHEN 'varbinary' THEN 165
   WHEN 'varchar' THEN 167 WHEN 'binary' THEN 173 WHEN 'char' THEN 175 WHEN 'timestamp' THEN 189 WHEN 'nchar' THEN 239 WHEN 'xml' THEN 241 ELSE 231 END $$;
DROP VIEW IF EXISTS sys.databases, sys.sysdatabases, sys.phx_objects, sys.phx_columns, sys.extended_properties, sys.dm_exec_sessions CASCADE;
CREATE VIEW sys.databases AS SELECT coalesce(obj_description(n.oid, 'pg_namespace'), n.nspname)::public.citext AS name, n.oid::int AS database_id,
  pg_postmaster_start_time()::timestamp(3) AS create_date, 160 AS compatibility_level, 'SQL_Latin1_General_CP1_CI_AS'::text AS collation_name,
  0::smallint AS state, 'ONLINE'::text AS state_desc, 3::smallint AS recovery_model, 'SIMPLE'::text AS recovery_model_desc
  FROM pg_namespace n WHERE n.nspname NOT IN ('public', 'sys', 'information_schema') AND n.nspname NOT LIKE 'pg\_%';
CREATE VIEW sys.sysdatabases AS SELECT name, database_id AS dbid, create_date AS crdate, 160 AS cmptlevel FROM sys.databases;
CREATE VIEW sys.phx_objects AS
  SELECT coalesce(obj_description(c.oid, 'pg_class'), c.relname)::public.citext AS name, c.oid::int AS object_id,
   (CASE c.relkind WHEN 'v' THEN 'V' ELSE 'U' END)::public.citext AS type, CASE c.relkind WHEN 'v' THEN 'VIEW' ELSE 'USER_TABLE' END AS type_desc
  FROM pg_class c JOIN pg_namespace n ON n.oid = c.relnamespace WHERE n.nspname = current_schema() AND c.relkind IN ('r', 'v', 'p')
  UNION ALL
  SELECT coalesce(substring(p.definition from '(?i)(?:proc|procedure|function)\s+(?:\[?\w+\]?\.)?\[?(\w+)'), p.name)::public.citext, abs(hashtext(p.db || '.' || p.name)),
   (CASE WHEN p.definition ~* '^\s*create\s+(or\s+alter\s+)?proc' THEN 'P' WHEN p.definition ~* 'returns\s+table' THEN 'IF' ELSE 'FN' END)::public.citext,
   CASE WHEN p.definition ~* '^\s*create\s+(or\s+alter\s+)?proc' THEN 'SQL_STORED_PROCEDURE' ELSE 'SQL_INLINE_TABLE_VALUED_FUNCTION' END
  FROM public.phx_procs p WHERE p.db = current_schema();
CREATE VIEW sys.objects AS SELECT name, object_id, 1 AS schema_id, 0 AS parent_object_id, type, type_desc, pg_postmaster_start_time()::timestamp(3) AS create_date,
  pg_postmaster_start_time()::timestamp(3) AS modify_date, false AS is_ms_shipped FROM sys.phx_objects;
CREATE VIEW sys.sysobjects AS SELECT name, object_id AS id, type AS xtype, 1 AS uid, type, 0 AS parent_obj, pg_postmaster_start_time()::timestamp(3) AS crdate FROM sys.phx_objects;
CREATE VIEW sys.tables AS SELECT * FROM sys.objects WHERE type = 'U';
CREATE VIEW sys.views AS SELECT * FROM sys.objects WHERE type = 'V';
CREATE VIEW sys.procedures AS SELECT * FROM sys.objects WHERE type = 'P';
CREATE VIEW sys.phx_columns AS
  SELECT c.oid::int AS object_id, coalesce(obj_description(c.oid, 'pg_class'), c.relname)::public.citext AS table_name, c.relkind,
   coalesce(nullif(split_part(col_description(c.oid, a.attnum), '|', 1), ''), a.attname)::public.citext AS name,
   public.phx_coltype(c.oid, a.attnum) AS tsql_type, (row_number() OVER (PARTITION BY c.oid ORDER BY a.attnum))::int AS ordinal,
   NOT a.attnotnull AS nullable, pg_get_expr(d.adbin, d.adrelid) AS default_value, a.attidentity <> '' AS is_identity
  FROM pg_class c JOIN pg_namespace n ON n.oid = c.relnamespace JOIN pg_attribute a ON a.attrelid = c.oid AND a.attnum > 0 AND NOT a.attisdropped
   LEFT JOIN pg_attrdef d ON d.adrelid = c.oid AND d.adnum = a.attnum
  WHERE n.nspname = current_schema() AND c.relkind IN ('r', 'v', 'p');
CREATE VIEW sys.columns AS SELECT object_id, name, ordinal AS column_id, public.phx_xtype(tsql_type) AS system_type_id, public.phx_xtype(tsql_type) AS user_type_id,
  (CASE WHEN public.phx_charlen(tsql_type) = -1 THEN -1 WHEN tsql_type ~* '^n' THEN 2 ELSE 1 END * coalesce(public.phx_charlen(tsql_type), 8))::smallint AS max_length,
  nullable AS is_nullable, is_identity FROM sys.phx_columns;
CREATE VIEW sys.syscolumns AS SELECT name, object_id AS id, public.phx_xtype(tsql_type) AS xtype, ordinal::smallint AS colid, ordinal::smallint AS colorder,
  max_length AS length, CASE WHEN nullable THEN 1 ELSE 0 END AS isnullable FROM sys.phx_columns JOIN sys.columns USING (object_id, name);
CREATE VIEW sys.information_schema_tables AS SELECT public.db_name()::public.citext AS table_catalog, 'dbo'::public.citext AS table_schema, name AS table_name,
  (CASE type WHEN 'V' THEN 'VIEW' ELSE 'BASE TABLE' END)::public.citext AS table_type FROM sys.phx_objects WHERE type IN ('U', 'V');
CREATE VIEW sys.information_schema_columns AS SELECT public.db_name()::public.citext AS table_catalog, 'dbo'::public.citext AS table_schema, table_name,
  name AS column_name, ordinal AS ordinal_position, default_value AS column_default, (CASE WHEN nullable THEN 'YES' ELSE 'NO' END)::public.citext AS is_nullable,
  split_part(tsql_type, '(', 1)::public.citext AS data_type, public.phx_charlen(tsql_type) AS character_maximum_length,
  (CASE WHEN tsql_type ~* '^(decimal|numeric)' THEN coalesce(substring(tsql_type from '\((\d+)')::int, 18) WHEN tsql_type ~* '^money' THEN 19
   WHEN tsql_type ~* '^int' THEN 10 WHEN tsql_type ~* '^bigint' THEN 19 WHEN tsql_type ~* '^smallint' THEN 5 WHEN tsql_type ~* '^tinyint' THEN 3 END) AS numeric_precision,
  (CASE WHEN tsql_type ~* '^(decimal|numeric)' THEN coalesce(substring(tsql_type from ',\s*(\d+)')::int, 0) WHEN tsql_type ~* '^money' THEN 4
   WHEN tsql_type ~* '^(big|small|tiny)?int' THEN 0 END) AS numeric_scale FROM sys.phx_columns;
CREATE VIEW sys.extended_properties AS SELECT class::smallint AS class, CASE class WHEN 0 THEN 'DATABASE' ELSE 'OBJECT_OR_COLUMN' END AS class_desc,
  major_id, minor_id, name::public.citext AS name, value FROM public.phx_extprops WHERE db = current_schema();
CREATE VIEW sys.dm_exec_sessions AS SELECT session_id, login_time, host_name::public.citext AS host_name, program_name::public.citext AS program_name,
  login_name::public.citext AS login_name, 'running'::text AS status, true AS is_user_process, database_id FROM public.phx_sessions;
DO $$ DECLARE r record; BEGIN
  FOR r IN SELECT c.relname, a.attname FROM pg_attribute a JOIN pg_class c ON c.oid = a.attrelid
   WHERE c.relnamespace = 'sys'::regnamespace AND c.relname LIKE 'information\_schema\_%' AND a.attnum > 0 LOOP
    EXECUTE format('COMMENT ON COLUMN sys.%I.%I IS %L', r.relname, r.attname, upper(r.attname));
  END LOOP;
END $$;
";

        public static string sDataDir;

        // The views and SERVERPROPERTY, with this machine's name and the folders from the settings.
        public static string SetupSql(Settings o)
        {
            sDataDir = o.sDataDir;
            Directory.CreateDirectory(sDataDir);
            string sCase = "";
            var aProps = new Dictionary<string, string>
            {
                { "machinename", Program.sServerName }, { "servername", Program.sServerName }, { "productversion", "16.0.1000.6" },
                { "productmajorversion", "16" }, { "productlevel", "RTM" }, { "edition", "Developer Edition (64-bit)" }, { "engineedition", "3" },
                { "collation", "SQL_Latin1_General_CP1_CI_AS" }, { "isclustered", "0" }, { "isintegratedsecurityonly", "0" },
                { "instancedefaultdatapath", WithSlash(o.sDataDir) }, { "instancedefaultlogpath", WithSlash(o.sDataDir) },
                { "instancedefaultbackuppath", WithSlash(o.sBackupDir) }, { "processid", Environment.ProcessId.ToString() }
            };
            foreach (var kv in aProps) sCase += " WHEN " + Translator.Literal(kv.Key) + " THEN " + Translator.Literal(kv.Value);
            // SERVERPROPERTY answers only the names listed above, with fixed version and edition
            // strings, and NULL for any other name; SQL Server also gives NULL for a name it does
            // not know, but it knows many more.
            return sViews + "CREATE OR REPLACE FUNCTION public.serverproperty(p text) RETURNS text LANGUAGE sql STABLE AS $f$ SELECT CASE lower(p)"
                + sCase.Replace("$", "") + " END $f$;";
        }

        static string WithSlash(string s) { return s.EndsWith("/") ? s : s + "/"; }

        // A path as the callers write it on Windows (C:\x\y) is the same path from the root here.
        public static string HostPath(string s)
        {
            if (s == null) return null;
            if (Regex.IsMatch(s, @"^[A-Za-z]:[\\/]")) s = "/" + s.Substring(3);
            return s.Replace('\\', '/');
        }
    }

    public partial class Session
    {
        // Live sessions as sys.dm_exec_sessions shows them; login_time to the second, as datetime round-trips it.
        public void Register()
        {
            dtLogin = new DateTime(dtLogin.Ticks - dtLogin.Ticks % TimeSpan.TicksPerSecond);
            using (NpgsqlCommand cmd = new NpgsqlCommand("INSERT INTO public.phx_sessions VALUES ($1, $2, $3, $4, $5, public.db_id()) ON CONFLICT (session_id) DO NOTHING", pg))
            {
                cmd.Parameters.AddWithValue(iSpid); cmd.Parameters.AddWithValue(dtLogin); cmd.Parameters.AddWithValue(sHostName);
                cmd.Parameters.AddWithValue(sAppName); cmd.Parameters.AddWithValue(sUser);
                cmd.ExecuteNonQuery();
            }
        }

        public void Unregister()
        {
            if (pg == null || oClient == null) return;
            try
            {
                if (iTranCount > 0) Catalog.Exec(pg, "ROLLBACK");
                Catalog.Exec(pg, "DELETE FROM public.phx_sessions WHERE session_id = " + iSpid);
            }
            catch (Exception) { }
        }

        // Sends a result set made here (server procedures, RESTORE HEADERONLY/FILELISTONLY).
        public void Rows(Exec c, string[] aNames, TdsType[] aTypes, List<object[]> aRows)
        {
            for (int i = 0; i < aNames.Length; i++) aTypes[i].sName = aNames[i];
            w.ColMetadata(aTypes);
            foreach (object[] r in aRows) w.Row(aTypes, r);
            iLastRowCount = aRows.Count;
            Done(c, 0x10, 0xC1, aRows.Count);
        }

        static Variable Arg(List<Variable> a, int i, string sName)
        {
            return a.FirstOrDefault(v => sName != "" && string.Equals(v.sName, sName, StringComparison.OrdinalIgnoreCase))
                ?? (i < a.Count && string.IsNullOrEmpty(a[i].sName) ? a[i] : null);
        }

        static string ArgText(List<Variable> a, int i, string sName) { object o = Arg(a, i, sName)?.oValue; return o == null ? null : System.Convert.ToString(o); }

        [ServerProc("xp_instance_regread")]
        [ServerProc("xp_regread")]
        static int XpRegRead(Session s, Exec c, List<Variable> a)
        {
            string sValue = ArgText(a, 2, "@value_name") ?? "";
            // Unlike the SQL Server procedure, which reads the registry at the given root and key,
            // only the value name is looked at, and only BackupDirectory, DefaultData and
            // DefaultLog give a value; the output parameter is the fourth argument, and without
            // one a row is sent only for those three names.
            string sOut = sValue.Equals("BackupDirectory", StringComparison.OrdinalIgnoreCase) ? Program.oSettings.sBackupDir
                : sValue.Equals("DefaultData", StringComparison.OrdinalIgnoreCase) || sValue.Equals("DefaultLog", StringComparison.OrdinalIgnoreCase) ? ServerCatalog.sDataDir : null;
            Variable o = a.Count > 3 ? a[3] : null;
            if (o != null && o.bOutput) o.oValue = sOut;
            else if (sOut != null) s.Rows(c, new[] { "Value", "Data" }, new[] { TdsType.NVarChar(128), TdsType.NVarChar(512) }, new List<object[]> { new object[] { sValue, sOut } });
            return 0;
        }

        [ServerProc("xp_fileexist")]
        static int XpFileExist(Session s, Exec c, List<Variable> a)
        {
            string sPath = ServerCatalog.HostPath(ArgText(a, 0, ""));
            bool bDir = Directory.Exists(sPath), bFile = File.Exists(sPath);
            bool bParent = Directory.Exists(Path.GetDirectoryName(sPath.TrimEnd('/')) ?? "/");
            if (a.Count > 1 && a[1].bOutput) { a[1].oValue = bFile ? 1 : 0; return 0; }
            s.Rows(c, new[] { "File Exists", "File is a Directory", "Parent Directory Exists" }, new[] { TdsType.Int(4), TdsType.Int(4), TdsType.Int(4) },
                new List<object[]> { new object[] { bFile ? 1 : 0, bDir ? 1 : 0, bParent ? 1 : 0 } });
            return 0;
        }

        [ServerProc("xp_dirtree")]
        static int XpDirTree(Session s, Exec c, List<Variable> a)
        {
            string sPath = ServerCatalog.HostPath(ArgText(a, 0, ""));
            // The depth argument is ignored: only the immediate subfolders and files are listed,
            // each at depth 1, folders first and then files, each in ordinal order; SQL Server's
            // xp_dirtree descends as deep as the depth allows, all levels for 0.
            bool bFiles = a.Count > 2 && System.Convert.ToInt32(a[2].oValue) != 0;
            List<object[]> l = new List<object[]>();
            if (Directory.Exists(sPath))
            {
                foreach (string d in Directory.GetDirectories(sPath).OrderBy(x => x, StringComparer.Ordinal)) l.Add(bFiles ? new object[] { Path.GetFileName(d), 1, 0 } : new object[] { Path.GetFileName(d), 1 });
                if (bFiles) foreach (string f in Directory.GetFiles(sPath).OrderBy(x => x, StringComparer.Ordinal)) l.Add(new object[] { Path.GetFileName(f), 1, 1 });
            }
            if (bFiles) s.Rows(c, new[] { "subdirectory", "depth", "file" }, new[] { TdsType.NVarChar(512), TdsType.Int(4), TdsType.Int(4) }, l);
            else s.Rows(c, new[] { "subdirectory", "depth" }, new[] { TdsType.NVarChar(512), TdsType.Int(4) }, l);
            return 0;
        }

        [ServerProc("xp_fixeddrives")]
        static int XpFixedDrives(Session s, Exec c, List<Variable> a)
        {
            long iFree = new DriveInfo("/").AvailableFreeSpace / (1024 * 1024);
            // One drive named C is always reported, with the free megabytes of the file system at
            // the root; SQL Server lists every fixed drive of the machine.
            s.Rows(c, new[] { "drive", "MB free" }, new[] { TdsType.NVarChar(1), TdsType.Int(4) }, new List<object[]> { new object[] { "C", (int)Math.Min(iFree, int.MaxValue) } });
            return 0;
        }

        [ServerProc("xp_delete_file")]
        static int XpDeleteFile(Session s, Exec c, List<Variable> a)
        {
            // Only the single file named by the second argument is removed; the file type,
            // extension, cutoff date and subfolder arguments that SQL Server's xp_delete_file uses
            // to delete old backup or report files in a folder are ignored, and a folder path
            // deletes nothing.
            string sPath = ServerCatalog.HostPath(ArgText(a, 1, ""));
            if (File.Exists(sPath)) File.Delete(sPath);
            return 0;
        }

        [ServerProc("sp_rename")]
        static int SpRename(Session s, Exec c, List<Variable> a)
        {
            string[] aOld = SplitName(ArgText(a, 0, "@objname") ?? "");
            string sNew = ArgText(a, 1, "@newname") ?? "";
            string sType = (ArgText(a, 2, "@objtype") ?? "").ToUpperInvariant();
            string sTable = Translator.Q(sType == "COLUMN" ? aOld[aOld.Length - 2] : aOld.Last());
            if (sType == "COLUMN")
            {
                string sCol = aOld.Last(), sDecl;
                using (NpgsqlCommand cmd = new NpgsqlCommand("SELECT split_part(col_description(" + Translator.Literal(sTable) + "::regclass, attnum), '|', 2) FROM pg_attribute WHERE attrelid = "
                    + Translator.Literal(sTable) + "::regclass AND attname = " + Translator.Literal(sCol.ToLowerInvariant()), s.pg))
                    sDecl = s.PgRun(() => cmd.ExecuteScalar(), cmd.CommandText) as string ?? "";
                s.NonQuery("ALTER TABLE " + sTable + " RENAME COLUMN " + Translator.Q(sCol) + " TO " + Translator.Q(sNew) + "; COMMENT ON COLUMN " + sTable + "." + Translator.Q(sNew)
                    + " IS " + Translator.Literal(sNew + (sDecl != "" ? "|" + sDecl : "")));
            }
            else s.NonQuery("ALTER TABLE " + sTable + " RENAME TO " + Translator.Q(sNew) + "; COMMENT ON TABLE " + Translator.Q(sNew) + " IS " + Translator.Literal(sNew));
            s.w.Message(false, 15477, 10, "Caution: Changing any part of an object name could break scripts and stored procedures.");
            return 0;
        }

        [ServerProc("sp_addextendedproperty")]
        [ServerProc("sp_updateextendedproperty")]
        [ServerProc("sp_dropextendedproperty")]
        static int SpExtendedProperty(Session s, Exec c, List<Variable> a)
        {
            string sName = ArgText(a, 0, "@name");
            object oValue = Arg(a, 1, "@value")?.oValue;
            // The value is kept as text, with dates as yyyy-MM-dd HH:mm:ss.fff, whereas SQL Server
            // keeps it as sql_variant with its type.
            string sValue = oValue is DateTime d ? d.ToString("yyyy-MM-dd HH:mm:ss.fff") : System.Convert.ToString(oValue, System.Globalization.CultureInfo.InvariantCulture);
            int iMajor = 0, iClass = 0;
            // Only the level-1 object name is used: the level-0 and level-2 arguments are ignored,
            // so a property given for a column is kept on its table with minor_id 0, whereas SQL
            // Server stores it with the column's id.
            string sObject = ArgText(a, 5, "@level1name");
            if (sObject != null)
            {
                iClass = 1;
                using (NpgsqlCommand cmd = new NpgsqlCommand("SELECT public.object_id(" + Translator.Literal(sObject) + ")", s.pg)) iMajor = System.Convert.ToInt32(s.PgRun(() => cmd.ExecuteScalar()) ?? 0);
            }
            string sKey = "db = current_schema() AND class = " + iClass + " AND major_id = " + iMajor + " AND minor_id = 0 AND name = " + Translator.Literal(sName);
            long iExists;
            using (NpgsqlCommand cmd = new NpgsqlCommand("SELECT count(*) FROM public.phx_extprops WHERE " + sKey, s.pg)) iExists = (long)s.PgRun(() => cmd.ExecuteScalar());
            string sCalled = s.sCurrentProc;
            if (sCalled == "sp_addextendedproperty")
            {
                if (iExists > 0) throw new SqlError(15233, "Property cannot be added. Property '" + sName + "' already exists for '" + s.sDatabase + "'.");
                s.NonQuery("INSERT INTO public.phx_extprops VALUES (current_schema(), " + iClass + ", " + iMajor + ", 0, " + Translator.Literal(sName) + ", " + Translator.Literal(sValue) + ")");
            }
            else
            {
                if (iExists == 0) throw new SqlError(15217, "Property cannot be updated or deleted. Property '" + sName + "' does not exist for '" + s.sDatabase + "'.");
                s.NonQuery(sCalled == "sp_dropextendedproperty" ? "DELETE FROM public.phx_extprops WHERE " + sKey
                    : "UPDATE public.phx_extprops SET value = " + Translator.Literal(sValue) + " WHERE " + sKey);
            }
            return 0;
        }

        // sp_tablecollations_100 (asked by SqlBulkCopy): one row per column, with its collation.
        [ServerProc("sp_tablecollations_100")]
        [ServerProc("sp_tablecollations_90")]
        static int SpTableCollations(Session s, Exec c, List<Variable> a)
        {
            string[] aName = SplitName(ArgText(a, 0, "@object") ?? "");
            List<object[]> l = new List<object[]>();
            using (NpgsqlCommand cmd = new NpgsqlCommand("SELECT ordinal, name::text, tsql_type FROM sys.phx_columns WHERE table_name = $1 ORDER BY ordinal", s.pg))
            {
                // The table is matched by the last part of the name only, among the tables and
                // views of the current database; SQL Server resolves the schema and database parts
                // too.
                cmd.Parameters.AddWithValue(aName.Last());
                s.PgRun(() =>
                {
                    using (NpgsqlDataReader r = cmd.ExecuteReader())
                        while (r.Read())
                        {
                            bool bText = Regex.IsMatch(r.GetString(2), "^n?(var)?char|^n?text", RegexOptions.IgnoreCase);
                            l.Add(new object[] { r.GetInt32(0), r.GetString(1), bText ? TdsWriter.aCollation : null, bText ? "SQL_Latin1_General_CP1_CI_AS" : null });
                        }
                    return 0;
                });
            }
            s.Rows(c, new[] { "colid", "name", "tds_collation_100", "collation_name" }, new[] { TdsType.Int(4), TdsType.NVarChar(128), TdsType.VarBinary(5), TdsType.NVarChar(128) }, l);
            return 0;
        }
    }

    public partial class Translator
    {
        // sys.X stays in schema sys; INFORMATION_SCHEMA.X is sys.information_schema_x; [master.dbo.]sysdatabases, sysobjects, syscolumns are sys's.
        partial void MapCatalogName(SchemaObjectName n, ref string sOut)
        {
            string sSchema = n.SchemaIdentifier?.Value?.ToLowerInvariant() ?? "";
            string sBase = n.BaseIdentifier.Value.ToLowerInvariant();
            if (sSchema == "information_schema") sOut = "\"sys\"." + Q("information_schema_" + sBase);
            else if ((sBase == "sysdatabases" || sBase == "sysobjects" || sBase == "syscolumns") && (sSchema == "" || sSchema == "dbo" || sSchema == "sys")) sOut = "\"sys\"." + Q(sBase);
        }

        // Parameters of an inline table function, as the SQL of the call's arguments.
        Dictionary<string, string> aParamSql;

        partial void Extra(TSqlFragment f, ref string sOut)
        {
            switch (f)
            {
                case SchemaObjectFunctionTableReference ft: sOut = InlineFunction(ft); break;
                case VariableReference v when aParamSql != null && aParamSql.TryGetValue(v.Name, out string sArg): sOut = sArg; break;
                case BooleanComparisonExpression bc: sOut = BlankCompare(bc) ?? BitCompare(bc); break;
                case VariableTableReference vt: sOut = Q("phx_tv_" + vt.Variable.Name.TrimStart('@')) + (vt.Alias != null ? " " + Q(vt.Alias.Value) : ""); break;
                case DeclareTableVariableStatement dt:
                    {
                        // A table variable becomes a temporary table that lasts for the whole
                        // PostgreSQL connection and is dropped only when declared again, while a
                        // SQL Server table variable ends with its batch.
                        string sTable = Q("phx_tv_" + dt.Body.VariableName.Value.TrimStart('@'));
                        List<string> aComments = new List<string>();
                        sOut = "DROP TABLE IF EXISTS pg_temp." + sTable + "; CREATE TEMP TABLE " + sTable + " ("
                            + string.Join(", ", dt.Body.Definition.ColumnDefinitions.Select(c => Column(c, sTable, aComments))) + "); " + string.Join("; ", aComments);
                        break;
                    }
            }
        }

        // FROM fn(args) of an inline table function (RETURNS TABLE): its SELECT in place, the parameters being the arguments.
        string InlineFunction(SchemaObjectFunctionTableReference ft)
        {
            string sDb = ft.SchemaObject.DatabaseIdentifier != null && ft.SchemaObject.DatabaseIdentifier.Value != "" ? ft.SchemaObject.DatabaseIdentifier.Value : oSes.sDatabase;
            string sDef;
            using (Npgsql.NpgsqlCommand cmd = new Npgsql.NpgsqlCommand("SELECT definition FROM public.phx_procs WHERE db = $1 AND name = $2", oSes.pg))
            {
                cmd.Parameters.AddWithValue(Catalog.SchemaOf(sDb)); cmd.Parameters.AddWithValue(ft.SchemaObject.BaseIdentifier.Value.ToLowerInvariant());
                sDef = oSes.PgRun(() => cmd.ExecuteScalar()) as string;
            }
            if (sDef == null || !(Session.Parse(sDef).Batches[0].Statements[0] is FunctionStatementBody fb) || !(fb.ReturnType is SelectFunctionReturnType rt)) return null;
            Translator t = new Translator(oSes, aVars) { aParamSql = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase) };
            for (int i = 0; i < fb.Parameters.Count; i++)
            {
                ProcedureParameter p = fb.Parameters[i];
                string sArg = i < ft.Parameters.Count ? R(ft.Parameters[i]) : "NULL", sType = PgType(p.DataType, false);
                // text stays untyped, so that it compares with citext columns without case
                t.aParamSql[p.VariableName.Value] = sType.StartsWith("varchar") || sType == "text" ? "(" + sArg + ")" : "CAST((" + sArg + ") AS " + sType + ")";
            }
            string sBody = t.Sql(rt.SelectStatement);
            foreach (var kv in t.aNames) aNames[kv.Key] = kv.Value;
            return "(" + sBody + ") AS " + Q(ft.Alias?.Value ?? ft.SchemaObject.BaseIdentifier.Value);
        }

        // A column compared with '' or blanks, as a literal or a parameter: SQL Server converts them to the column's type (0 for an int).
        string BlankCompare(BooleanComparisonExpression bc)
        {
            object o = bc.SecondExpression is StringLiteral sl ? sl.Value : bc.SecondExpression is VariableReference vr && aVars != null && aVars.TryGetValue(vr.Name, out Variable v) ? v.oValue : null;
            if (!(bc.FirstExpression is ColumnReferenceExpression) || !(o is string s) || s.Trim() != "") return null;
            string sOp = string.Concat(aTok.Skip(bc.FirstExpression.LastTokenIndex + 1).Take(bc.SecondExpression.FirstTokenIndex - bc.FirstExpression.LastTokenIndex - 1).Select(k => k.Text)).Trim();
            return R(bc.FirstExpression) + " " + sOp + " public.phx_blank(" + R(bc.FirstExpression) + ", " + Literal(s) + ")";
        }

        // A bit column compared with 'True'/'False' (SQL Server converts the string to 1/0).
        string BitCompare(BooleanComparisonExpression bc)
        {
            bool bLeft = bc.FirstExpression is StringLiteral;
            if (!((bLeft ? bc.FirstExpression : bc.SecondExpression) is StringLiteral sl) || !((bLeft ? bc.SecondExpression : bc.FirstExpression) is ColumnReferenceExpression cr)) return null;
            string sVal = sl.Value.ToLowerInvariant();
            if ((sVal != "true" && sVal != "false") || cr.MultiPartIdentifier == null) return null;
            using (Npgsql.NpgsqlCommand cmd = new Npgsql.NpgsqlCommand("SELECT 1 FROM pg_attribute a JOIN pg_class c ON c.oid = a.attrelid WHERE c.relnamespace = (SELECT oid FROM pg_namespace WHERE nspname = current_schema()) "
                + "AND a.attname = $1 AND col_description(a.attrelid, a.attnum) ~* '[|]bit$' LIMIT 1", oSes.pg))
            {
                cmd.Parameters.AddWithValue(cr.MultiPartIdentifier.Identifiers.Last().Value.ToLowerInvariant());
                if (oSes.PgRun(() => cmd.ExecuteScalar()) == null) return null;
            }
            string sOp = string.Concat(aTok.Skip(bc.FirstExpression.LastTokenIndex + 1).Take(bc.SecondExpression.FirstTokenIndex - bc.FirstExpression.LastTokenIndex - 1).Select(k => k.Text)).Trim();
            string sBit = sVal == "true" ? "1" : "0";
            return bLeft ? sBit + " " + sOp + " " + R(bc.SecondExpression) : R(bc.FirstExpression) + " " + sOp + " " + sBit;
        }
    }
}
