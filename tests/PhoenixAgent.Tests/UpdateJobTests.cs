/*
 * Exercises modAgentUpdateJob.CheckAndRunPendingUpdate through update_status.txt in the Updates
 * folder under the agent's data folder. Each test writes a status file starting with
 * STATE=PENDING, runs the job once, and compares every line of the file, so the job is expected to
 * append lines after the existing ones. With no PhoenixSetup.exe present, the job ends with
 * EXITCODE=-1 and never writes INSTALLING. With the test installer copied in, it runs silently and
 * the job appends its exit code, 0. Each test deletes the files it created.
 */
using System;
using System.IO;
using Xunit;

namespace PhoenixAgent.Tests
{
    public class UpdateJobTests
    {
        // The job's folder is fixed by the code: <CommonApplicationData>\SELRABEX\Phoenix\Updates.
        private static readonly string sUpdateFolder = Path.Combine(modAgentConfig.gloLocalDataFolder, "Updates");

        [Fact]
        public void PendingStatusWithoutSetupFileFinishesWithExitCodeMinusOne()
        {
            string sStatusFile = Path.Combine(sUpdateFolder, "update_status.txt");
            string sSetupFile = Path.Combine(sUpdateFolder, "PhoenixSetup.exe");
            // Fails up front if an installer already sits in the folder, since the job would run
            // it instead of taking the missing-setup path.
            Assert.False(File.Exists(sSetupFile), "a real setup file stands in the job's folder");
            Directory.CreateDirectory(sUpdateFolder);
            // The VERSION line appears unchanged in the expected result, so the job must leave
            // lines it does not act on in place.
            File.WriteAllText(sStatusFile, "STATE=PENDING" + Environment.NewLine + "VERSION=9.9.9" + Environment.NewLine);
            try
            {
                modAgentUpdateJob.CheckAndRunPendingUpdate();
                // The states follow the initial lines in order, and INSTALLING is absent because
                // nothing was started.
                Assert.Equal(new[] { "STATE=PENDING", "VERSION=9.9.9", "STATE=AGENT_STARTED", "STATE=INSTALL_FINISHED", "EXITCODE=-1" }, File.ReadAllLines(sStatusFile));
            }
            finally
            {
                File.Delete(sStatusFile);
            }
        }

        [Fact]
        public void PendingStatusRunsSetupSilentlyAndAppendsItsExitCode()
        {
            string sStatusFile = Path.Combine(sUpdateFolder, "update_status.txt");
            string sSetupFile = Path.Combine(sUpdateFolder, "PhoenixSetup.exe");
            string sInstallLog = Path.Combine(sUpdateFolder, "install_log.txt");
            Directory.CreateDirectory(sUpdateFolder);
            // The stand-in installer (stubs/PhoenixSetup) writes its log to the /LOG= path and exits 0.
            File.Copy(Path.Combine(Path.GetDirectoryName(typeof(UpdateJobTests).Assembly.Location), "PhoenixSetup.exe"), sSetupFile);
            // The status file holds only STATE=PENDING here, so every later line in the expected
            // array is one the job appended.
            File.WriteAllText(sStatusFile, "STATE=PENDING" + Environment.NewLine);
            try
            {
                modAgentUpdateJob.CheckAndRunPendingUpdate();
                Assert.Equal(new[] { "STATE=PENDING", "STATE=AGENT_STARTED", "STATE=INSTALLING", "STATE=INSTALL_FINISHED", "EXITCODE=0" }, File.ReadAllLines(sStatusFile));
                // The installer log must contain the three silent switches, which shows they
                // reached the installer's command line.
                Assert.Contains("/VERYSILENT /SUPPRESSMSGBOXES /NORESTART", File.ReadAllText(sInstallLog));
            }
            finally
            {
                File.Delete(sStatusFile);
                File.Delete(sSetupFile);
                File.Delete(sInstallLog);
            }
        }
    }
}
