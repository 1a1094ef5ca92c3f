// Stands in for Microsoft SQL Server: what the stand-in keeps in PostgreSQL. Each database is a schema; the
// T-SQL spelling and type of every column is its column comment ("Name|type"), a table's is its comment;
// stored procedures are kept as T-SQL in public.phx_procs. Functions and operators made here spare rewrites.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using Npgsql;

namespace PhxSqlServer
{
    /// <summary>
    /// OBJECT_ID and DB_ID made by the setup SQL give PostgreSQL OIDs, or a hash of the name for a
    /// procedure, so their values differ from SQL Server's, where master's DB_ID is 1.
    /// </summary>
    public static class Catalog
    {
        public static string sPg;

        /// <summary>
        /// SCOPE_IDENTITY here is lastval(), the session's last sequence value from any table and
        /// any scope, where SQL Server's is the last identity of the current scope; ISNUMERIC takes
        /// only plain decimals, so '1e5' or '$' give 0 here and 1 on SQL Server; STUFF does not
        /// give NULL for a start of 0 or past the string's end as SQL Server's does; DATEPART
        /// weekday counts Sunday as 1 whatever SET DATEFIRST says; FORMAT with 'C' writes '$' and
        /// comma grouping whatever the culture.
        /// </summary>
        const string sSetupSql = @"
CREATE EXTENSION IF NOT EXISTS citext SCHEMA public;
CREATE SCHEMA IF NOT EXISTS master;
CREATE TABLE IF NOT EXISTS public.phx_procs (db text, name text, definition text, PRIMARY KEY (db, name));
CREATE OR REPLACE FUNCTION public.phx_concat(a text, b text) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT a || b';
DO $$ BEGIN
  IF NOT EXISTS (SELECT 1 FROM pg_operator WHERE oprname = '+' AND oprleft = 'text'::regtype AND oprright = 'text'::regtype) THEN
    CREATE OPERATOR public.+ (LEFTARG = text, RIGHTARG = text, FUNCTION = public.phx_concat);
  END IF;
  IF NOT EXISTS (SELECT 1 FROM pg_operator WHERE oprname = '+' AND oprleft = 'timestamp'::regtype AND oprright = 'int4'::regtype) THEN
    CREATE FUNCTION public.phx_ts_add(d timestamp, n int) RETURNS timestamp LANGUAGE sql IMMUTABLE AS 'SELECT d + n * interval ''1 day''';
    CREATE FUNCTION public.phx_ts_sub(d timestamp, n int) RETURNS timestamp LANGUAGE sql IMMUTABLE AS 'SELECT d - n * interval ''1 day''';
    CREATE OPERATOR public.+ (LEFTARG = timestamp, RIGHTARG = int4, FUNCTION = public.phx_ts_add);
    CREATE OPERATOR public.- (LEFTARG = timestamp, RIGHTARG = int4, FUNCTION = public.phx_ts_sub);
  END IF;
END $$;
DO $$ DECLARE o text; n text; BEGIN
  FOREACH o IN ARRAY ARRAY['=', '<>', '<', '>', '<=', '>='] LOOP
    n := CASE o WHEN '=' THEN 'eq' WHEN '<>' THEN 'ne' WHEN '<' THEN 'lt' WHEN '>' THEN 'gt' WHEN '<=' THEN 'le' ELSE 'ge' END;
    IF NOT EXISTS (SELECT 1 FROM pg_operator WHERE oprname = o AND oprleft = 'public.citext'::regtype AND oprright = 'int4'::regtype) THEN
      -- SQL Server compares a string with a number as numbers
      EXECUTE format('CREATE FUNCTION public.phx_ci_%s(a public.citext, b int) RETURNS bool LANGUAGE sql IMMUTABLE AS ''SELECT a::text::numeric %s b''', n, o);
      EXECUTE format('CREATE FUNCTION public.phx_ic_%s(a int, b public.citext) RETURNS bool LANGUAGE sql IMMUTABLE AS ''SELECT a %s b::text::numeric''', n, o);
      EXECUTE format('CREATE OPERATOR public.%s (LEFTARG = public.citext, RIGHTARG = int, FUNCTION = public.phx_ci_%s)', o, n);
      EXECUTE format('CREATE OPERATOR public.%s (LEFTARG = int, RIGHTARG = public.citext, FUNCTION = public.phx_ic_%s)', o, n);
    END IF;
  END LOOP;
END $$;
-- SQL Server's datetime counts 1/300 s: getdate() falls on that grid, so that a value read back (in 1/300 s) equals the one stored
CREATE OR REPLACE FUNCTION public.phx_datetime(d timestamp) RETURNS timestamp(3) LANGUAGE sql IMMUTABLE AS
  'SELECT (date_trunc(''second'', d) + round((extract(microseconds from d)::numeric % 1000000) * 3 / 10000) * interval ''10 ms'' / 3)::timestamp(3)';
CREATE OR REPLACE FUNCTION public.getdate() RETURNS timestamp(3) LANGUAGE sql VOLATILE AS 'SELECT public.phx_datetime(localtimestamp)';
CREATE OR REPLACE FUNCTION public.getutcdate() RETURNS timestamp(3) LANGUAGE sql VOLATILE AS 'SELECT public.phx_datetime((now() at time zone ''utc'')::timestamp)';
-- ISNULL(col, ''): the '' in the column's type, as SQL Server converts it
CREATE OR REPLACE FUNCTION public.phx_blank(x anyelement) RETURNS anyelement LANGUAGE plpgsql IMMUTABLE AS $$
DECLARE r ALIAS FOR $0;
BEGIN
  IF pg_typeof(x) IN ('integer'::regtype, 'smallint', 'bigint', 'real', 'double precision') THEN r := 0;
  ELSIF pg_typeof(x) IN ('timestamp'::regtype, 'timestamp(3)', 'date') THEN r := '1900-01-01';
  ELSE r := ''; END IF;
  RETURN r;
END $$;
-- a column compared with '' or blanks s: s in the column's type, 0 for an integer as SQL Server converts it
CREATE OR REPLACE FUNCTION public.phx_blank(x anyelement, s text) RETURNS anyelement LANGUAGE plpgsql IMMUTABLE AS $$
DECLARE r ALIAS FOR $0;
BEGIN
  IF pg_typeof(x) IN ('integer'::regtype, 'smallint', 'bigint') THEN r := 0; ELSE r := s; END IF;
  RETURN r;
END $$;
CREATE OR REPLACE FUNCTION public.sysdatetime() RETURNS timestamp LANGUAGE sql VOLATILE AS 'SELECT localtimestamp';
CREATE OR REPLACE FUNCTION public.newid() RETURNS uuid LANGUAGE sql VOLATILE AS 'SELECT gen_random_uuid()';
CREATE OR REPLACE FUNCTION public.scope_identity() RETURNS numeric LANGUAGE plpgsql VOLATILE AS
  'BEGIN RETURN lastval(); EXCEPTION WHEN others THEN RETURN NULL; END';
CREATE OR REPLACE FUNCTION public.phx_table(n text) RETURNS oid LANGUAGE plpgsql STABLE AS $$
DECLARE p text[]; s text; r oid;
BEGIN
  p := string_to_array(replace(replace(lower(n), '[', ''), ']', ''), '.');
  s := CASE WHEN array_length(p, 1) >= 3 AND p[array_length(p, 1) - 2] <> '' THEN p[array_length(p, 1) - 2] ELSE current_schema() END;
  SELECT c.oid INTO r FROM pg_class c JOIN pg_namespace ns ON ns.oid = c.relnamespace
   WHERE ns.nspname = s AND c.relname = p[array_length(p, 1)] AND c.relkind IN ('r', 'v', 'p', 'm');
  RETURN r;
END $$;
-- the table whose identity IDENT_CURRENT reports: a view's one base table (none for a view that joins several)
CREATE OR REPLACE FUNCTION public.phx_ident_table(r oid) RETURNS oid LANGUAGE sql STABLE AS $$
  SELECT CASE WHEN (SELECT relkind FROM pg_class WHERE oid = r) <> 'v' THEN r ELSE
    (SELECT CASE WHEN count(DISTINCT d.refobjid) = 1 THEN min(d.refobjid) END FROM pg_rewrite w JOIN pg_depend d
      ON d.classid = 'pg_rewrite'::regclass AND d.objid = w.oid AND d.refclassid = 'pg_class'::regclass
     WHERE w.ev_class = r AND d.refobjid <> r) END $$;
CREATE OR REPLACE FUNCTION public.ident_current(n text) RETURNS numeric LANGUAGE sql STABLE AS $$
  SELECT coalesce(pg_sequence_last_value(pg_get_serial_sequence(t.r::regclass::text, a.attname)),
    (SELECT seqstart FROM pg_sequence WHERE seqrelid = pg_get_serial_sequence(t.r::regclass::text, a.attname)::regclass))::numeric
  FROM (SELECT public.phx_ident_table(public.phx_table(n)) AS r) t JOIN pg_attribute a ON a.attrelid = t.r AND a.attidentity <> '' $$;
CREATE OR REPLACE FUNCTION public.object_id(n text, t text DEFAULT NULL) RETURNS int LANGUAGE plpgsql STABLE AS $$
DECLARE p text[]; s text; r int;
BEGIN
  r := public.phx_table(n)::int;
  IF r IS NULL OR (upper(t) = 'V' AND NOT EXISTS (SELECT 1 FROM pg_class WHERE oid = r AND relkind = 'v'))
     OR (upper(t) = 'U' AND NOT EXISTS (SELECT 1 FROM pg_class WHERE oid = r AND relkind IN ('r', 'p'))) THEN
    r := NULL;
    p := string_to_array(replace(replace(lower(n), '[', ''), ']', ''), '.');
    s := CASE WHEN array_length(p, 1) >= 3 AND p[array_length(p, 1) - 2] <> '' THEN p[array_length(p, 1) - 2] ELSE current_schema() END;
    IF t IS NULL OR upper(t) IN ('P', 'IF', 'FN', 'TF') THEN
      SELECT abs(hashtext(db || '.' || name)) INTO r FROM public.phx_procs WHERE db = s AND name = p[array_length(p, 1)];
    END IF;
  END IF;
  RETURN r;
END $$;
CREATE OR REPLACE FUNCTION public.db_id(n text DEFAULT NULL) RETURNS int LANGUAGE sql STABLE AS
  'SELECT oid::int FROM pg_namespace WHERE nspname = lower(coalesce(n, current_schema()))';
CREATE OR REPLACE FUNCTION public.db_name(i int DEFAULT NULL) RETURNS text LANGUAGE sql STABLE AS
  'SELECT coalesce(obj_description(oid, ''pg_namespace''), nspname) FROM pg_namespace WHERE oid = coalesce(i, public.db_id())';
CREATE OR REPLACE FUNCTION public.len(s text) RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT length(rtrim(s))';
CREATE OR REPLACE FUNCTION public.charindex(f text, s text, st int DEFAULT 1) RETURNS int LANGUAGE sql IMMUTABLE AS
  'SELECT CASE WHEN strpos(lower(substr(s, greatest(st, 1))), lower(f)) = 0 THEN 0 ELSE strpos(lower(substr(s, greatest(st, 1))), lower(f)) + greatest(st, 1) - 1 END';
CREATE OR REPLACE FUNCTION public.patindex(p text, s text) RETURNS int LANGUAGE plpgsql IMMUTABLE AS $$
DECLARE r text := ''; c text; i int := 1; b bool := false;
BEGIN
  WHILE i <= length(p) LOOP
    c := substr(p, i, 1);
    IF b THEN r := r || c; IF c = ']' THEN b := false; END IF;
    ELSIF c = '[' THEN r := r || c; b := true;
    ELSIF c = '%' THEN r := r || '.*';
    ELSIF c = '_' THEN r := r || '.';
    ELSE r := r || regexp_replace(c, '([.*+?^${}()|\\])', '\\\1', 'g'); END IF;
    i := i + 1;
  END LOOP;
  IF left(r, 2) = '.*' THEN r := substr(r, 3); ELSE r := '^' || r; END IF;
  IF right(r, 2) = '.*' THEN r := left(r, -2); ELSE r := r || '$'; END IF;
  RETURN coalesce(regexp_instr(s, r, 1, 1, 0, 'i'), 0);
END $$;
CREATE OR REPLACE FUNCTION public.stuff(s text, st int, n int, r text) RETURNS text LANGUAGE sql IMMUTABLE AS
  'SELECT overlay(s placing coalesce(r, '''') from st for n)';
CREATE OR REPLACE FUNCTION public.quotename(s text, q text DEFAULT '[') RETURNS text LANGUAGE sql IMMUTABLE AS
  'SELECT CASE WHEN q = ''['' THEN ''['' || replace(s, '']'', '']]'') || '']'' ELSE q || replace(s, q, q || q) || q END';
CREATE OR REPLACE FUNCTION public.space(n int) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT repeat('' '', n)';
CREATE OR REPLACE FUNCTION public.replicate(s text, n int) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT repeat(s, n)';
CREATE OR REPLACE FUNCTION public.year(d timestamp) RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT extract(year from d)::int';
CREATE OR REPLACE FUNCTION public.month(d timestamp) RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT extract(month from d)::int';
CREATE OR REPLACE FUNCTION public.day(d timestamp) RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT extract(day from d)::int';
CREATE OR REPLACE FUNCTION public.datepart(p text, d timestamp) RETURNS int LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE lower(p) WHEN 'weekday' THEN extract(dow from d)::int + 1 WHEN 'dw' THEN extract(dow from d)::int + 1
   WHEN 'dayofyear' THEN extract(doy from d)::int WHEN 'dy' THEN extract(doy from d)::int
   WHEN 'yyyy' THEN extract(year from d)::int WHEN 'mm' THEN extract(month from d)::int WHEN 'dd' THEN extract(day from d)::int
   ELSE date_part(lower(p), d)::int END $$;
CREATE OR REPLACE FUNCTION public.dateadd(p text, n int, d timestamp) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $$
  SELECT d + n * CASE lower(p) WHEN 'yyyy' THEN interval '1 year' WHEN 'yy' THEN interval '1 year' WHEN 'mm' THEN interval '1 month'
   WHEN 'm' THEN interval '1 month' WHEN 'dd' THEN interval '1 day' WHEN 'd' THEN interval '1 day' WHEN 'wk' THEN interval '1 week'
   WHEN 'hh' THEN interval '1 hour' WHEN 'mi' THEN interval '1 minute' WHEN 'n' THEN interval '1 minute' WHEN 'ss' THEN interval '1 second'
   WHEN 's' THEN interval '1 second' WHEN 'quarter' THEN interval '3 months' WHEN 'qq' THEN interval '3 months'
   WHEN 'dayofyear' THEN interval '1 day' WHEN 'weekday' THEN interval '1 day' WHEN 'dw' THEN interval '1 day'
   ELSE ('1 ' || lower(p))::interval END $$;
CREATE OR REPLACE FUNCTION public.dateadd(p text, n int, d time) RETURNS time LANGUAGE sql IMMUTABLE AS
  'SELECT (public.dateadd(p, n, ''1900-01-01''::timestamp + d))::time';
CREATE OR REPLACE FUNCTION public.datediff(p text, a timestamp, b timestamp) RETURNS int LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE lower(p)
   WHEN 'year' THEN extract(year from b)::int - extract(year from a)::int WHEN 'yyyy' THEN extract(year from b)::int - extract(year from a)::int
   WHEN 'yy' THEN extract(year from b)::int - extract(year from a)::int
   WHEN 'month' THEN (extract(year from b)::int - extract(year from a)::int) * 12 + extract(month from b)::int - extract(month from a)::int
   WHEN 'mm' THEN (extract(year from b)::int - extract(year from a)::int) * 12 + extract(month from b)::int - extract(month from a)::int
   WHEN 'week' THEN ((b::date - extract(dow from b)::int) - (a::date - extract(dow from a)::int)) / 7
   WHEN 'hour' THEN (extract(epoch from date_trunc('hour', b) - date_trunc('hour', a)) / 3600)::int
   WHEN 'hh' THEN (extract(epoch from date_trunc('hour', b) - date_trunc('hour', a)) / 3600)::int
   WHEN 'minute' THEN (extract(epoch from date_trunc('minute', b) - date_trunc('minute', a)) / 60)::int
   WHEN 'mi' THEN (extract(epoch from date_trunc('minute', b) - date_trunc('minute', a)) / 60)::int
   WHEN 'second' THEN extract(epoch from date_trunc('second', b) - date_trunc('second', a))::int
   WHEN 'ss' THEN extract(epoch from date_trunc('second', b) - date_trunc('second', a))::int
   ELSE b::date - a::date END $$;
DROP FUNCTION IF EXISTS public.datediff(text, int, time);
CREATE OR REPLACE FUNCTION public.phx_format(v numeric, f text) RETURNS text LANGUAGE sql IMMUTABLE AS $$
  SELECT CASE WHEN upper(f) = 'C' THEN CASE WHEN v < 0 THEN '-' ELSE '' END || '$' || to_char(abs(v), 'FM999,999,999,990.00')
   WHEN upper(f) = 'N' THEN to_char(v, 'FM999,999,999,990.00') ELSE v::text END $$;
CREATE OR REPLACE FUNCTION public.phx_format(v timestamp, f text) RETURNS text LANGUAGE sql IMMUTABLE AS
  'SELECT to_char(v, replace(replace(replace(replace(replace(f, ''yyyy'', ''YYYY''), ''dd'', ''DD''), ''HH'', ''HH24''), ''mm'', ''MI''), ''MM'', ''MM''))';
CREATE OR REPLACE FUNCTION public.isnumeric(s text) RETURNS int LANGUAGE sql IMMUTABLE AS
  'SELECT CASE WHEN s ~ ''^\s*[-+]?(\d+\.?\d*|\.\d+)\s*$'' THEN 1 ELSE 0 END';
";

        public static NpgsqlConnection Open()
        {
            NpgsqlConnection c = new NpgsqlConnection(sPg);
            c.Open();
            return c;
        }

        public static void Setup(string sConnection)
        {
            sPg = sConnection;
            for (int i = 0; ; i++)
            {
                try
                {
                    // the PostgreSQL database is made when absent (a stand-in of its own for each)
                    string sDb = new NpgsqlConnectionStringBuilder(sPg).Database;
                    using (NpgsqlConnection c = new NpgsqlConnection(new NpgsqlConnectionStringBuilder(sPg) { Database = "postgres" }.ConnectionString))
                    using (NpgsqlCommand cmd = new NpgsqlCommand("SELECT 1 FROM pg_database WHERE datname = $1", c))
                    {
                        c.Open();
                        cmd.Parameters.AddWithValue(sDb);
                        if (cmd.ExecuteScalar() == null) Exec(c, "CREATE DATABASE \"" + sDb.Replace("\"", "\"\"") + "\"");
                    }
                    using (NpgsqlConnection c = Open()) { Exec(c, "SET client_min_messages = warning;" + sSetupSql + ServerCatalog.SetupSql(Program.oSettings)); c.ReloadTypes(); } return; }
                catch (NpgsqlException) when (i < 30) { System.Threading.Thread.Sleep(1000); }
            }
        }

        public static void Exec(NpgsqlConnection c, string sSql)
        {
            using (NpgsqlCommand cmd = new NpgsqlCommand(sSql, c)) cmd.ExecuteNonQuery();
        }

        public static string SchemaOf(string sDatabase) { return sDatabase.ToLowerInvariant(); }

        public static bool DatabaseExists(NpgsqlConnection c, string sDatabase)
        {
            using (NpgsqlCommand cmd = new NpgsqlCommand("SELECT 1 FROM pg_namespace WHERE nspname = $1", c))
            {
                cmd.Parameters.AddWithValue(SchemaOf(sDatabase));
                return cmd.ExecuteScalar() != null;
            }
        }

        // What a result column is in its table: T-SQL spelling and type, key, identity.
        public class ColumnInfo
        {
            public string sName, sType, sTable, sSchema;
            public bool bKey, bIdentity, bNotNull;
        }

        public static Dictionary<(uint, short), ColumnInfo> Columns(NpgsqlConnection c, IEnumerable<uint> aOids)
        {
            var d = new Dictionary<(uint, short), ColumnInfo>();
            uint[] a = aOids.Distinct().Where(o => o != 0).ToArray();
            if (a.Length == 0) return d;
            string sSql = @"SELECT a.attrelid, a.attnum, a.attname, col_description(a.attrelid, a.attnum), a.attidentity <> '', a.attnotnull,
                 coalesce(obj_description(a.attrelid, 'pg_class'), c.relname),
                 EXISTS (SELECT 1 FROM pg_index i WHERE i.indrelid = a.attrelid AND i.indisprimary AND a.attnum = ANY(i.indkey)), c.relnamespace::regnamespace::text
                 FROM pg_attribute a JOIN pg_class c ON c.oid = a.attrelid WHERE a.attrelid = ANY($1::bigint[]::oid[]) AND a.attnum > 0";
            using (NpgsqlCommand cmd = new NpgsqlCommand(sSql, c))
            {
                cmd.Parameters.AddWithValue(a.Select(o => (long)o).ToArray());
                using (NpgsqlDataReader r = cmd.ExecuteReader())
                    while (r.Read())
                    {
                        string sComment = r.IsDBNull(3) ? "" : r.GetString(3);
                        int p = sComment.IndexOf('|');
                        d[(r.GetFieldValue<uint>(0), r.GetInt16(1))] = new ColumnInfo
                        {
                            sName = p > 0 ? sComment.Substring(0, p) : sComment != "" ? sComment : r.GetString(2),
                            sType = p > 0 ? sComment.Substring(p + 1) : "",
                            bIdentity = r.GetBoolean(4), bNotNull = r.GetBoolean(5), sTable = r.GetString(6), bKey = r.GetBoolean(7), sSchema = r.GetString(8)
                        };
                    }
            }
            return d;
        }

        // Runs the *.sql files of a folder (split on GO lines) in a session of its own, in name order.
        public static void RunSeedScripts(string sDir)
        {
            if (!Directory.Exists(sDir)) return;
            foreach (string sFile in Directory.GetFiles(sDir, "*.sql").OrderBy(f => f, StringComparer.Ordinal))
            {
                Session s = new Session(null);
                s.Connect("master");
                s.RunScript(File.ReadAllText(sFile));
                s.Close();
            }
        }
    }
}
