/*
 * Hosts the agent as a Windows service that polls every five seconds, running the pending-update
 * job and then seat reconciliation on each tick. OnStart checks for the encrypted config first.
 * Without it, the service logs a warning and stops itself instead of polling. blnJobRunning is
 * shared between ticks, so a slow job (such as a setup run that blocks until exit) makes later
 * ticks return at once rather than overlap.
 */
using System;
using System.IO;
using System.ServiceProcess;
using System.Threading;
using System.Timers;

namespace PhoenixAgent
{
    public class PhoenixAgentService : ServiceBase
    {
        private System.Timers.Timer tmrPoll;
        /// <summary>
        /// Set only inside the Elapsed handler, and true while a tick's jobs are running.
        /// </summary>
        private bool blnJobRunning;

        public PhoenixAgentService()
        {
            tmrPoll = new System.Timers.Timer();
            tmrPoll.Elapsed += tmrPoll_Elapsed;
            blnJobRunning = false;

            ServiceName = "PhoenixAgent";
            CanStop = true;
            CanPauseAndContinue = false;
            AutoLog = true;
        }

        protected override void OnStart(string[] args)
        {
            string strConfigPath;

            // Do not throw/Stop() synchronously in OnStart: Windows reports a
            // service as "started then immediately died" on a synchronous throw,
            // which triggers its automatic-recovery restart escalation. Defer the
            // stop slightly so OnStart returns first and the SCM sees a clean
            // start.
            strConfigPath = Path.Combine(modAgentConfig.gloLocalDataFolder, "phx.cfg");
            if (!File.Exists(strConfigPath))
            {
                modAgentLog.LogMessage("Service", enmLogLevel.Warning, "phx.cfg not found at " + strConfigPath + ". PhoenixAgent will stop and retry on the next system start - this is expected on a brand-new install before Phoenix has been run for the first time.");
                new Thread(DeferredStop) { IsBackground = true }.Start();
                return;
            }

            // The interval is in milliseconds, and the timer keeps firing every 5 s until OnStop
            // disables it.
            tmrPoll.Interval = 5000;
            tmrPoll.Enabled = true;
        }

        private void DeferredStop()
        {
            Thread.Sleep(500);
            Stop();
        }

        protected override void OnStop()
        {
            // Disabling the timer stops new ticks, but a tick already inside the jobs runs to
            // completion.
            tmrPoll.Enabled = false;
            modAgentLog.LogMessage("Service", enmLogLevel.Info, "PhoenixAgent stopping.");
        }

        private void tmrPoll_Elapsed(object sender, ElapsedEventArgs e)
        {
            if (blnJobRunning)
            {
                return;
            }

            blnJobRunning = true;
            try
            {
                // Both jobs share one try, so an exception from the update job skips
                // reconciliation for that tick; the next tick retries both.
                modAgentUpdateJob.CheckAndRunPendingUpdate();
                modAgentSeatReconciliationJob.CheckAndRunReconciliation();
            }
            catch (Exception ex)
            {
                modAgentLog.LogMessage("Service", enmLogLevel.Error, "Unhandled error in poll loop: " + ex.Message);
            }
            finally
            {
                blnJobRunning = false;
            }
        }
    }
}
