/*
 * Covers three things: the agent service when phx.cfg is missing, logging when the database cannot
 * be reached, and the seat reconciliation job on the database host. The first two tests count the
 * event log entries before acting and look only at entries added after that count. The third test
 * inserts one live seat and one stale seat with negative UIDs, runs the job, then checks
 * LOGGED_IN_USERS and the job's AGENT_LOG rows. If PHX_SHARED was absent, it is created from the
 * schema script and dropped at the end.
 */
using System;
using System.Data.SqlClient;
using System.IO;
using System.Linq;
using System.Threading;
using Xunit;

namespace PhoenixAgent.Tests
{
    public class ServiceAndLogTests
    {
        /// <summary>
        /// Exposes the protected OnStart so the test can start the service with an empty argument
        /// array, as the service host would.
        /// </summary>
        private class TestAgentService : PhoenixAgentService
        {
            public void StartAsTheServiceHostDoes() { OnStart(new string[0]); }
        }

        [Fact]
        public void WithoutPhxCfgTheServiceLogsTheWarningToTheEventLogAndStops()
        {
            // The count lets the later Skip ignore entries from earlier runs. This first call also
            // runs AgentEventLog's static constructor, which points Mono's event log at the tests'
            // own folder.
            int iBefore = AgentEventLog.Messages().Length;
            using (new PhxCfgScope(null))
            {
                new TestAgentService().StartAsTheServiceHostDoes();
                // The pause gives the started service time to write both messages while phx.cfg is
                // still absent; the log is read only after the scope ends.
                Thread.Sleep(1500);
            }
            string[] arrNew = AgentEventLog.Messages().Skip(iBefore).ToArray();
            // StartsWith is used because the message goes on past the phx.cfg path.
            Assert.Contains(arrNew, s => s.StartsWith("[Service] phx.cfg not found at " + Path.Combine(modAgentConfig.gloLocalDataFolder, "phx.cfg")));
            Assert.Contains("[Service] PhoenixAgent stopping.", arrNew);
        }

        [Fact]
        public void WhenTheDatabaseCannotBeReachedTheMessageGoesToTheEventLog()
        {
            int iBefore = AgentEventLog.Messages().Length;
            using (new PhxCfgScope("127.0.0.1,1"))
            {
                modAgentLog.LogMessage("Test", enmLogLevel.Error, "no database " + iBefore);
            }
            // The event log text is the source in brackets followed by the message; for example,
            // with 7 entries already present it is "[Test] no database 7".
            Assert.Contains("[Test] no database " + iBefore, AgentEventLog.Messages().Skip(iBefore));
        }

        // On the database host the agent removes LOGGED_IN_USERS rows whose session is gone, keeps live ones,
        // and logs to PHX_SHARED.dbo.AGENT_LOG (the SQL Server stand-in: stubs/SqlServer/start.sh).
        [Fact]
        public void OnTheDatabaseHostStaleSeatsGoLiveSeatsStayAndMessagesLandInAgentLog()
        {
            string sMaster = "Data Source=127.0.0.1;Initial Catalog=master;User ID=sa;Application Name=Phoenix;Password=" + PhxCfgScope.SaPassword;
            bool blnCreated = false;
            using (SqlConnection cnMaster = new SqlConnection(sMaster))
            {
                cnMaster.Open();
                if (new SqlCommand("SELECT DB_ID('PHX_SHARED')", cnMaster).ExecuteScalar() is DBNull)
                {
                    new SqlCommand("CREATE DATABASE PHX_SHARED", cnMaster).ExecuteNonQuery();
                    blnCreated = true;
                    cnMaster.ChangeDatabase("PHX_SHARED");
                    string sScript = File.ReadAllText(Path.Combine(Path.GetDirectoryName(typeof(UpdateJobTests).Assembly.Location), "../../../../../src/Phoenix/db/PHX_SHARED.sql"));
                    foreach (string sBatch in System.Text.RegularExpressions.Regex.Split(sScript, @"^GO\s*$", System.Text.RegularExpressions.RegexOptions.Multiline))
                    {
                        if (sBatch.Trim() != "") new SqlCommand(sBatch, cnMaster).ExecuteNonQuery();
                    }
                }
            }
            using (SqlConnection cnLive = new SqlConnection(sMaster.Replace("master", "PHX_SHARED")))
            {
                cnLive.Open();
                // Highest AGENT_LOG UID before the job runs, or 0 on an empty table through
                // ISNULL. Later queries and the cleanup look only above it and only at this
                // machine's rows.
                int iLogBefore = Convert.ToInt32(new SqlCommand("SELECT ISNULL(MAX(UID), 0) FROM dbo.AGENT_LOG", cnLive).ExecuteScalar());
                // Seat -1 copies this connection's own session (its id and login time from
                // sys.dm_exec_sessions for @@SPID), so it stays live while cnLive is open. Seat -2
                // names session 32000 with an old login time, so it matches no current session.
                SqlCommand cmdSeat = new SqlCommand("INSERT INTO dbo.LOGGED_IN_USERS (UID, SESSION_ID, LOGIN_TIME, HOST_NAME, PROGRAM_NAME) " +
                    "SELECT -1, s.session_id, s.login_time, @HostName, s.program_name FROM sys.dm_exec_sessions s WHERE s.session_id = @@SPID; " +
                    "INSERT INTO dbo.LOGGED_IN_USERS (UID, SESSION_ID, LOGIN_TIME, HOST_NAME, PROGRAM_NAME) VALUES (-2, 32000, @LoginTime, @HostName, 'Phoenix')", cnLive);
                cmdSeat.Parameters.AddWithValue("@HostName", Environment.MachineName);
                cmdSeat.Parameters.AddWithValue("@LoginTime", new DateTime(2000, 1, 1));
                cmdSeat.ExecuteNonQuery();
                try
                {
                    using (new PhxCfgScope("127.0.0.1"))
                    {
                        modAgentSeatReconciliationJob.CheckAndRunReconciliation();
                    }
                    // Only "-1" may remain, meaning the stale seat was deleted and the live one
                    // kept; had nothing been removed, the join would give "-2,-1".
                    Assert.Equal("-1", string.Join(",", ReadColumn(cnLive, "SELECT UID FROM dbo.LOGGED_IN_USERS WHERE UID < 0 ORDER BY UID")));
                    // Restricts the check to rows that the job wrote during this test, from this
                    // machine, under the SeatReconciliation source.
                    SqlCommand cmdLog = new SqlCommand("SELECT MESSAGE FROM dbo.AGENT_LOG WHERE UID > @UID AND MACHINE_NAME = @MachineName AND SOURCE = 'SeatReconciliation'", cnLive);
                    cmdLog.Parameters.AddWithValue("@UID", iLogBefore);
                    cmdLog.Parameters.AddWithValue("@MachineName", Environment.MachineName);
                    string[] arrLog = ReadColumn(cmdLog);
                    Assert.Contains("This machine is the SQL Server host; reconciliation will run from here.", arrLog);
                    // EndsWith is used because the message begins with the number of rows removed.
                    Assert.Contains(arrLog, s => s.EndsWith(" stale LOGGED_IN_USERS row(s) removed."));
                }
                finally
                {
                    // Negative UIDs mark this test's seats only, so other rows in the table are
                    // left alone.
                    new SqlCommand("DELETE FROM dbo.LOGGED_IN_USERS WHERE UID < 0", cnLive).ExecuteNonQuery();
                    SqlCommand cmdClean = new SqlCommand("DELETE FROM dbo.AGENT_LOG WHERE UID > @UID AND MACHINE_NAME = @MachineName", cnLive);
                    cmdClean.Parameters.AddWithValue("@UID", iLogBefore);
                    cmdClean.Parameters.AddWithValue("@MachineName", Environment.MachineName);
                    cmdClean.ExecuteNonQuery();
                }
            }
            // This runs after cnLive has been disposed; ClearAllPools then releases the pooled
            // connections so that DROP DATABASE can succeed.
            if (blnCreated)
            {
                SqlConnection.ClearAllPools();
                using (SqlConnection cnMaster = new SqlConnection(sMaster))
                {
                    cnMaster.Open();
                    new SqlCommand("DROP DATABASE PHX_SHARED", cnMaster).ExecuteNonQuery();
                }
            }
        }

        /// <summary>
        /// Convenience overload that builds the command on the given connection.
        /// </summary>
        private static string[] ReadColumn(SqlConnection cn, string sSQL) { return ReadColumn(new SqlCommand(sSQL, cn)); }

        /// <summary>
        /// Returns the first column of every row as strings, in the query's row order;
        /// Convert.ToString turns a DBNull into an empty string.
        /// </summary>
        private static string[] ReadColumn(SqlCommand cmd)
        {
            using (SqlDataReader rdr = cmd.ExecuteReader())
            {
                System.Collections.Generic.List<string> lst = new System.Collections.Generic.List<string>();
                while (rdr.Read()) lst.Add(Convert.ToString(rdr[0]));
                return lst.ToArray();
            }
        }
    }
}
