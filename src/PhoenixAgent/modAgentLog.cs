/*
 * Writes agent log messages to the AGENT_LOG table in the shared SQL database. It falls back to
 * the Windows Application event log when no config is available or the insert fails. Each message
 * reads and decrypts the config again and opens its own connection, so nothing is kept between
 * calls.
 */
using System;
using System.Data.SqlClient;
using System.Diagnostics;

namespace PhoenixAgent
{
    public enum enmLogLevel
    {
        Info = 0,
        Warning = 1,
        Error = 2
    }

    internal static class modAgentLog
    {
        private const string STR_EVENT_SOURCE = "PhoenixAgent";

        public static void LogMessage(string strSource, enmLogLevel enmLevel, string strMessage)
        {
            bool blnLogged = false;

            try
            {
                // Any exception from opening the connection or running the insert lands here and
                // routes the message to the event log instead.
                blnLogged = TryLogToSql(strSource, enmLevel, strMessage);
            }
            catch (Exception)
            {
                blnLogged = false;
            }

            if (!blnLogged)
            {
                LogToEventLog(strSource, enmLevel, strMessage);
            }
        }

        private static bool TryLogToSql(string strSource, enmLogLevel enmLevel, string strMessage)
        {
            clsSqlInstanceInfo objSqlInstanceInfo = modAgentConfig.ReadSelectedSqlConnectionInfo();

            if (objSqlInstanceInfo == null)
            {
                return false;
            }

            SqlConnectionStringBuilder objConnectionStringBuilder = new SqlConnectionStringBuilder();
            objConnectionStringBuilder.DataSource = objSqlInstanceInfo.strSqlServer;
            objConnectionStringBuilder.InitialCatalog = "PHX_SHARED";
            objConnectionStringBuilder.UserID = objSqlInstanceInfo.strSqlUser;
            objConnectionStringBuilder.Password = objSqlInstanceInfo.strSqlPassword;
            // Caps the connection wait at 5 seconds, which limits how long a log call can hold up
            // the polling thread when the server is unreachable.
            objConnectionStringBuilder.ConnectTimeout = 5;

            using (SqlConnection objConnection = new SqlConnection(objConnectionStringBuilder.ConnectionString))
            {
                objConnection.Open();
                using (SqlCommand objCommand = new SqlCommand("INSERT INTO dbo.AGENT_LOG (MACHINE_NAME, LOG_LEVEL, SOURCE, MESSAGE) VALUES (@MachineName, @LogLevel, @Source, @Message)", objConnection))
                {
                    objCommand.Parameters.AddWithValue("@MachineName", Environment.MachineName);
                    // The level is stored by name, e.g. "Warning", not as its number.
                    objCommand.Parameters.AddWithValue("@LogLevel", enmLevel.ToString());
                    objCommand.Parameters.AddWithValue("@Source", strSource);
                    objCommand.Parameters.AddWithValue("@Message", strMessage);
                    objCommand.ExecuteNonQuery();
                }
            }

            return true;
        }

        private static void LogToEventLog(string strSource, enmLogLevel enmLevel, string strMessage)
        {
            EventLogEntryType enmEventType;

            try
            {
                // Source registration happens on the first fallback write and is skipped
                // afterwards once the source exists.
                if (!EventLog.SourceExists(STR_EVENT_SOURCE))
                {
                    EventLog.CreateEventSource(STR_EVENT_SOURCE, "Application");
                }

                switch (enmLevel)
                {
                    case enmLogLevel.Warning:
                        enmEventType = EventLogEntryType.Warning;
                        break;
                    case enmLogLevel.Error:
                        enmEventType = EventLogEntryType.Error;
                        break;
                    // Info and any value outside the enum map to Information.
                    default:
                        enmEventType = EventLogEntryType.Information;
                        break;
                }

                // The caller's source is kept as a bracketed prefix, e.g. "[UpdateJob] Pending
                // update detected…", since every entry is written under the one event source.
                EventLog.WriteEntry(STR_EVENT_SOURCE, "[" + strSource + "] " + strMessage, enmEventType);
            }
            catch (Exception)
            {
                // Event log source registration needs admin rights; if even this
                // fails there is nothing more useful we can do from a background
                // service with no UI.
            }
        }
    }
}
