/*
 * Runs a staged installer when a status file in the Updates folder says an update is pending, and
 * records progress back into that file. Each stage appends a new key=value line, and reading lets
 * later lines override earlier ones, so the last STATE wins. Appending STATE=AGENT_STARTED first
 * means the next poll no longer sees PENDING, so the same install never starts twice.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;

namespace PhoenixAgent
{
    internal static class modAgentUpdateJob
    {
        private static readonly string STR_UPDATE_FOLDER = Path.Combine(modAgentConfig.gloLocalDataFolder, "Updates");
        private static readonly string STR_STATUS_FILE_PATH = Path.Combine(STR_UPDATE_FOLDER, "update_status.txt");
        private static readonly string STR_INSTALL_LOG_PATH = Path.Combine(STR_UPDATE_FOLDER, "install_log.txt");
        private static readonly string STR_SETUP_EXE_PATH = Path.Combine(STR_UPDATE_FOLDER, "PhoenixSetup.exe");

        public static void CheckAndRunPendingUpdate()
        {
            Dictionary<string, string> dctStatus = ReadStatusFile();
            string strVersion;

            // No file, an unreadable file or no STATE key all mean nothing to do.
            if (dctStatus == null || !dctStatus.ContainsKey("STATE"))
            {
                return;
            }
            // Matching is exact and case-sensitive, so "pending" does not start an install.
            if (string.CompareOrdinal(dctStatus["STATE"], "PENDING") != 0)
            {
                return;
            }

            strVersion = "";
            if (dctStatus.ContainsKey("VERSION"))
            {
                strVersion = dctStatus["VERSION"];
            }

            modAgentLog.LogMessage("UpdateJob", enmLogLevel.Info, "Pending update detected (version " + strVersion + "). Starting install.");
            RunPendingUpdate();
        }

        private static void RunPendingUpdate()
        {
            int intExitCode;

            AppendStatus("STATE=AGENT_STARTED");

            if (!File.Exists(STR_SETUP_EXE_PATH))
            {
                modAgentLog.LogMessage("UpdateJob", enmLogLevel.Error, "Update install failed - setup file not found at " + STR_SETUP_EXE_PATH);
                AppendStatus("STATE=INSTALL_FINISHED");
                AppendStatus("EXITCODE=-1");
                return;
            }

            AppendStatus("STATE=INSTALLING");

            // Stays -1 if the process cannot be started, so the final status still records a
            // failure code.
            intExitCode = -1;
            try
            {
                ProcessStartInfo objProcessInfo = new ProcessStartInfo(STR_SETUP_EXE_PATH);
                objProcessInfo.Arguments = "/VERYSILENT /SUPPRESSMSGBOXES /NORESTART /LOG=\"" + STR_INSTALL_LOG_PATH + "\"";
                objProcessInfo.UseShellExecute = false;
                objProcessInfo.WindowStyle = ProcessWindowStyle.Hidden;

                using (Process objProcess = Process.Start(objProcessInfo))
                {
                    // Blocks the poll tick until setup exits, and the service's running flag makes
                    // other ticks skip in the meantime.
                    objProcess.WaitForExit();
                    intExitCode = objProcess.ExitCode;
                }

                modAgentLog.LogMessage("UpdateJob", enmLogLevel.Info, "Update install finished with exit code " + intExitCode + ".");
            }
            catch (Exception ex)
            {
                modAgentLog.LogMessage("UpdateJob", enmLogLevel.Error, "Update install threw an exception: " + ex.Message);
            }

            // Written whether setup succeeded, failed or threw; e.g. a run exiting with 0 ends the
            // file with STATE=INSTALL_FINISHED and EXITCODE=0.
            AppendStatus("STATE=INSTALL_FINISHED");
            AppendStatus("EXITCODE=" + intExitCode);
        }

        private static Dictionary<string, string> ReadStatusFile()
        {
            Dictionary<string, string> dctResult;
            int intSeparatorIndex;

            if (!File.Exists(STR_STATUS_FILE_PATH))
            {
                return null;
            }

            dctResult = new Dictionary<string, string>();
            try
            {
                foreach (string strLine in File.ReadAllLines(STR_STATUS_FILE_PATH))
                {
                    intSeparatorIndex = strLine.IndexOf('=');
                    // Skips lines with no '=' or with '=' as the first character; keys and values
                    // are trimmed.
                    if (intSeparatorIndex > 0)
                    {
                        dctResult[strLine.Substring(0, intSeparatorIndex).Trim()] = strLine.Substring(intSeparatorIndex + 1).Trim();
                    }
                }
            }
            catch (IOException)
            {
                // Only IO errors are caught here; other exceptions, such as access denied, reach
                // the poll loop's handler.
                return null;
            }

            return dctResult;
        }

        private static void AppendStatus(string strLine)
        {
            try
            {
                // A write failure is only logged, so the file can miss a stage even though the
                // install went ahead.
                File.AppendAllText(STR_STATUS_FILE_PATH, strLine + Environment.NewLine);
            }
            catch (Exception ex)
            {
                modAgentLog.LogMessage("UpdateJob", enmLogLevel.Error, "Failed to write to update_status.txt: " + ex.Message);
            }
        }
    }
}
