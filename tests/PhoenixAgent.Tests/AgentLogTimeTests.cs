/*
 * Checks that a message written through modAgentLog.LogMessage lands in PHX_SHARED.dbo.AGENT_LOG
 * with a LOG_TIME close to the moment it was written. If the local server has no PHX_SHARED, the
 * test builds it from the shared schema script, sending one batch at a time, and drops it again at
 * the end. A database that already existed is left in place. The message carries a fresh GUID, so
 * the query finds only this run's row, and that row is deleted once checked.
 */
using System;
using System.Data.SqlClient;
using System.IO;
using Xunit;

namespace PhoenixAgent.Tests
{
    // PHX_SHARED.dbo.AGENT_LOG as src/Phoenix/db/PHX_SHARED.sql makes it: the agent's log line (which names no time)
    // is stored with the time it was written.
    public class AgentLogTimeTests
    {
        [Fact]
        public void AgentLogRowsCarryTheTimeTheyWereWritten()
        {
            string sMaster = "Data Source=127.0.0.1;Initial Catalog=master;User ID=sa;Application Name=Phoenix;Password=" + PhxCfgScope.SaPassword;
            // Set only when this test creates the database, so the finally block drops PHX_SHARED
            // only then and a database that was already there keeps its data.
            bool blnCreated = false;
            using (SqlConnection cnMaster = new SqlConnection(sMaster))
            {
                cnMaster.Open();
                // DB_ID yields NULL when no database of that name exists, and ExecuteScalar hands
                // that back as DBNull.
                if (new SqlCommand("SELECT DB_ID('PHX_SHARED')", cnMaster).ExecuteScalar() is DBNull)
                {
                    // the database a first start restores from the seed made of this script
                    new SqlCommand("CREATE DATABASE PHX_SHARED", cnMaster).ExecuteNonQuery();
                    blnCreated = true;
                    cnMaster.ChangeDatabase("PHX_SHARED");
                    // The script is found relative to the test assembly's folder, five levels up,
                    // so moving the build output folder breaks this path.
                    string sScript = File.ReadAllText(Path.Combine(Path.GetDirectoryName(typeof(AgentLogTimeTests).Assembly.Location), "../../../../../src/Phoenix/db/PHX_SHARED.sql"));
                    // Multiline makes ^ and $ match at every line break, so only a line holding GO
                    // alone (trailing whitespace allowed) splits the script; GO is a client-side
                    // separator that SqlCommand cannot run.
                    foreach (string sBatch in System.Text.RegularExpressions.Regex.Split(sScript, @"^GO\s*$", System.Text.RegularExpressions.RegexOptions.Multiline))
                    {
                        if (sBatch.Trim() != "") new SqlCommand(sBatch, cnMaster).ExecuteNonQuery();
                    }
                }
            }
            string sMessage = "log time " + Guid.NewGuid().ToString("N");
            // Taken before logging; the check below allows one minute on either side, so a row
            // stamped 30 seconds before this value still passes.
            DateTime dteBefore = DateTime.Now;
            // The scope points phx.cfg at the local server for the log call and puts back the
            // earlier file when the block ends.
            using (new PhxCfgScope("127.0.0.1"))
            {
                modAgentLog.LogMessage("SchemaFit", enmLogLevel.Info, sMessage);
            }
            try
            {
                using (SqlConnection cnShared = new SqlConnection(sMaster.Replace("master", "PHX_SHARED")))
                {
                    cnShared.Open();
                    SqlCommand cmd = new SqlCommand("SELECT LOG_TIME FROM dbo.AGENT_LOG WHERE MESSAGE = @Message", cnShared);
                    cmd.Parameters.AddWithValue("@Message", sMessage);
                    object oTime = cmd.ExecuteScalar();
                    Assert.IsType<DateTime>(oTime);
                    // The window runs from dteBefore minus one minute to the current time plus one
                    // minute, and the upper end is read after the row was written.
                    Assert.InRange((DateTime)oTime, dteBefore.AddMinutes(-1), DateTime.Now.AddMinutes(1));
                    SqlCommand cmdClean = new SqlCommand("DELETE FROM dbo.AGENT_LOG WHERE MESSAGE = @Message", cnShared);
                    cmdClean.Parameters.AddWithValue("@Message", sMessage);
                    cmdClean.ExecuteNonQuery();
                }
            }
            finally
            {
                if (blnCreated)
                {
                    // Pooled connections to PHX_SHARED would keep it in use and make DROP DATABASE
                    // fail, so the pools are emptied first.
                    SqlConnection.ClearAllPools();
                    using (SqlConnection cnMaster = new SqlConnection(sMaster))
                    {
                        cnMaster.Open();
                        new SqlCommand("DROP DATABASE PHX_SHARED", cnMaster).ExecuteNonQuery();
                    }
                }
            }
        }
    }
}
