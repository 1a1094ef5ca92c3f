/*
 * Every 30 seconds, deletes rows from LOGGED_IN_USERS whose SQL Server session no longer exists,
 * but only when the agent runs on the machine hosting the SQL instance. The host check runs once
 * per process after the first successful connection and its result is cached. Client machines
 * therefore still connect every interval but do no deletion. Failures are logged, and the job
 * waits for the next interval.
 */
using System;
using System.Data.SqlClient;

namespace PhoenixAgent
{
    internal static class modAgentSeatReconciliationJob
    {
        private static readonly TimeSpan TS_RECONCILE_INTERVAL = TimeSpan.FromSeconds(30);

        /// <summary>
        /// MinValue makes the first call run immediately.
        /// </summary>
        private static DateTime dtLastRun = DateTime.MinValue;
        /// <summary>
        /// Null until a connection succeeds and the host check runs, then fixed for the life of the
        /// process.
        /// </summary>
        private static bool? blnIsSqlHost = null;

        public static void CheckAndRunReconciliation()
        {
            clsSqlInstanceInfo objInfo;
            SqlConnectionStringBuilder objConnectionStringBuilder;

            if ((DateTime.Now - dtLastRun) < TS_RECONCILE_INTERVAL)
            {
                return;
            }
            // Stamped before the work, so a failed or skipped run still waits the full 30 seconds
            // before the next try.
            dtLastRun = DateTime.Now;

            objInfo = modAgentConfig.ReadSelectedSqlConnectionInfo();
            if (objInfo == null)
            {
                return;
            }

            objConnectionStringBuilder = new SqlConnectionStringBuilder();
            objConnectionStringBuilder.DataSource = objInfo.strSqlServer;
            objConnectionStringBuilder.InitialCatalog = "PHX_SHARED";
            objConnectionStringBuilder.UserID = objInfo.strSqlUser;
            objConnectionStringBuilder.Password = objInfo.strSqlPassword;
            objConnectionStringBuilder.ConnectTimeout = 5;

            try
            {
                using (SqlConnection cn = new SqlConnection(objConnectionStringBuilder.ConnectionString))
                {
                    cn.Open();

                    // Per-server dedup, not per-agent: reconciliation runs only on the
                    // SQL Server host rather than from every client machine.
                    if (!blnIsSqlHost.HasValue)
                    {
                        blnIsSqlHost = CheckIsRunningOnSqlServerHost(cn);
                        modAgentLog.LogMessage("SeatReconciliation", enmLogLevel.Info, "This machine " + (blnIsSqlHost.Value ? "is" : "is not") + " the SQL Server host; reconciliation " + (blnIsSqlHost.Value ? "will run from here." : "will be skipped here."));
                    }
                    if (!blnIsSqlHost.Value)
                    {
                        return;
                    }

                    int intDeleted = DeleteStaleLoginSessions(cn);
                    if (intDeleted > 0)
                    {
                        modAgentLog.LogMessage("SeatReconciliation", enmLogLevel.Info, intDeleted + " stale LOGGED_IN_USERS row(s) removed.");
                    }
                }
            }
            catch (Exception ex)
            {
                modAgentLog.LogMessage("SeatReconciliation", enmLogLevel.Error, "Reconciliation failed: " + ex.Message);
            }
        }

        private static bool CheckIsRunningOnSqlServerHost(SqlConnection cn)
        {
            using (SqlCommand objCheckCommand = new SqlCommand("SELECT CAST(SERVERPROPERTY('MachineName') AS NVARCHAR(128))", cn))
            {
                // Compares the server's own machine name with this machine's, ignoring case, so
                // "DBHOST" and "dbhost" match. A null result converts to an empty string and does
                // not match.
                return string.Equals(Convert.ToString(objCheckCommand.ExecuteScalar()), Environment.MachineName, StringComparison.OrdinalIgnoreCase);
            }
        }

        // Removes LOGGED_IN_USERS rows whose underlying SQL session is gone.
        private static int DeleteStaleLoginSessions(SqlConnection cn)
        {
            // A row survives only if a live session matches its session id, login time and program
            // name; a reused session id with a different login time is treated as stale.
            using (SqlCommand objCommand = new SqlCommand("DELETE lu FROM dbo.LOGGED_IN_USERS lu WHERE NOT EXISTS ( " +
                "    SELECT 1 FROM sys.dm_exec_sessions s " +
                "    WHERE s.session_id = lu.SESSION_ID" +
                "      AND s.login_time = lu.LOGIN_TIME" +
                "      AND s.program_name = lu.PROGRAM_NAME" +
                ")", cn))
            {
                // Returns the deleted row count, which the caller logs only when above zero.
                return objCommand.ExecuteNonQuery();
            }
        }
    }
}
