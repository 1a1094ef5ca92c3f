using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Threading;
using System.Windows.Forms;
using DevExpress.XtraEditors;

namespace PhoenixUpdateWatcher
{
    public partial class frmUpdateProgress : XtraForm
    {
        // Poll interval.
        private const int INT_POLL_INTERVAL_MS = 1000;

        // Hard timeout - if the installer never writes STATE=INSTALL_FINISHED because it crashed,
        // we don't want to watch indefinitely.
        private const int INT_TIMEOUT_MINUTES = 15;

        // Minimum file size for PHX.exe to be considered a valid install. A crashed/interrupted
        // installer can leave PHX.exe as a zero-byte file - which File.Exists alone would still
        // treat as "valid", leading to an endless App First Run loop on relaunch.
        private const long LNG_MIN_VALID_EXE_BYTES = 51200L;

        /// <summary>
        /// The file must be readable as KEY=VALUE lines. STATE drives the status label, a non-empty
        /// EXITCODE ends polling, and LOGPATH is optional.
        /// </summary>
        private string strStatusPath;

        private string strPhxExePath;

        /// <summary>
        /// Taken at construction, before the form is shown, so the fifteen-minute limit also counts
        /// the time spent building the window.
        /// </summary>
        private DateTime dtStart;

        /// <summary>
        /// Starts empty so the first STATE read always differs from it and updates the label. It
        /// also keeps a repeated state from rewriting the label on every tick.
        /// </summary>
        private string strLastKnownState = "";

        public frmUpdateProgress(string strStatusPathIn, string strPhxExePathIn)
        {
            this.strStatusPath = strStatusPathIn;
            this.strPhxExePath = strPhxExePathIn;
            this.dtStart = DateTime.Now;

            this.BuildLayout();

            // Polling starts only once the form is visible, so a status change is never reported
            // before there is a window to show it.
            this.Shown += this.frmUpdateProgress_Shown;
            this.tmrPoll.Tick += this.tmrPoll_Tick;
        }

        // Controls are built in code rather than in the Designer file. Both are
        // DevExpress controls.
        private LabelControl lblStatus;

        private MarqueeProgressBarControl progMarquee;

        private System.Windows.Forms.Timer tmrPoll = new System.Windows.Forms.Timer();

        private void BuildLayout()
        {
            this.Text = "Phoenix Update";
            this.ClientSize = new System.Drawing.Size(380, 120);
            this.StartPosition = FormStartPosition.CenterScreen;
            this.FormBorderStyle = FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.ControlBox = false;
            this.TopMost = true;
            this.ShowInTaskbar = true;

            this.lblStatus = new LabelControl();
            this.lblStatus.Text = "Preparing update...";
            this.lblStatus.Location = new System.Drawing.Point(20, 24);
            this.lblStatus.AutoSizeMode = LabelAutoSizeMode.None;
            this.lblStatus.Size = new System.Drawing.Size(340, 20);
            this.Controls.Add(this.lblStatus);

            this.progMarquee = new MarqueeProgressBarControl();
            this.progMarquee.Location = new System.Drawing.Point(20, 56);
            this.progMarquee.Size = new System.Drawing.Size(340, 18);
            this.progMarquee.Properties.MarqueeAnimationSpeed = 30;
            this.progMarquee.Properties.ShowTitle = false;
            this.Controls.Add(this.progMarquee);

            this.tmrPoll.Interval = INT_POLL_INTERVAL_MS;
        }

        private void frmUpdateProgress_Shown(object sender, EventArgs e)
        {
            this.tmrPoll.Start();
        }

        private void tmrPoll_Tick(object sender, EventArgs e)
        {
            // Null means the file is absent or couldn't be read on this tick. The status text is
            // left alone, but the timeout check below still runs.
            Dictionary<string, string> dicStatus = ReadStatusFile(this.strStatusPath);

            if (dicStatus != null)
            {
                // Update the visible status text whenever the installer advances to a new
                // known state, so members see the form isn't stalled.
                if (dicStatus.ContainsKey("STATE"))
                {
                    if (!string.Equals(dicStatus["STATE"], this.strLastKnownState))
                    {
                        this.strLastKnownState = dicStatus["STATE"];
                        this.lblStatus.Text = DescribeState(this.strLastKnownState);
                    }
                }

                // EXITCODE is the completion signal - once it holds a value, stop polling
                // and act on the result.
                if (dicStatus.ContainsKey("EXITCODE"))
                {
                    // An EXITCODE key with an empty value does not count as completion, so the
                    // writer can create the key before it fills in the result.
                    if (!string.IsNullOrEmpty(dicStatus["EXITCODE"]))
                    {
                        // The timer is stopped before handling completion because
                        // ProcessCompletion blocks on a sleep and message boxes. A further tick
                        // would otherwise fire during that modal wait.
                        this.tmrPoll.Stop();
                        this.ProcessCompletion(dicStatus);
                        return;
                    }
                }
            }

            // Timeout safety net - if INT_TIMEOUT_MINUTES elapses without seeing an exit
            // code, stop polling and do whatever sanity check we can.
            if (DateTime.Now.Subtract(this.dtStart).TotalMinutes >= INT_TIMEOUT_MINUTES)
            {
                this.tmrPoll.Stop();
                this.HandleTimeout();
            }
        }

        // Human-readable status text for each STATE= value, so the form always says
        // something useful rather than sitting silently for several minutes.
        private string DescribeState(string strState)
        {
            string returnValue;
            string strNormalisedState = strState;
            // The match is exact and case-sensitive, so "installing" falls through to
            // "Working...".
            if (string.Equals(strNormalisedState, "PENDING"))
            {
                returnValue = "Preparing update...";
            }
            else if (string.Equals(strNormalisedState, "AGENT_STARTED"))
            {
                returnValue = "Starting installation...";
            }
            else if (string.Equals(strNormalisedState, "INSTALLING"))
            {
                returnValue = "Installing update, please wait...";
            }
            else if (string.Equals(strNormalisedState, "INSTALL_FINISHED"))
            {
                returnValue = "Finishing up...";
            }
            else
            {
                returnValue = "Working...";
            }
            return returnValue;
        }

        // Reads a simple KEY=VALUE flat file.
        private Dictionary<string, string> ReadStatusFile(string strPath)
        {
            Dictionary<string, string> returnValue;
            if (!File.Exists(strPath))
            {
                returnValue = null;
            }
            else
            {
                Dictionary<string, string> dicValues = new Dictionary<string, string>();

                try
                {
                    string[] arrLines = File.ReadAllLines(strPath);
                    for (int intIndex = 0; intIndex < arrLines.Length; intIndex = intIndex + 1)
                    {
                        string strLine = arrLines[intIndex];
                        // Only the first '=' splits the line, so a value may itself contain '=',
                        // e.g. "LOGPATH=C:\a=b.log" gives the value "C:\a=b.log".
                        int intEqualsPos = strLine.IndexOf('=');

                        // Require a key ahead of the `=` - a line beginning with `=` has no
                        // valid key at all and is skipped entirely, rather than being stored
                        // under the empty-string key.
                        if (intEqualsPos > 0)
                        {
                            string strKey = strLine.Substring(0, intEqualsPos).Trim();
                            string strValue = strLine.Substring(intEqualsPos + 1).Trim();
                            // A later duplicate key overwrites the earlier one, so the last line
                            // for a key wins.
                            dicValues[strKey] = strValue;
                        }
                    }
                }
                catch (IOException)
                {
                    // The writer may be mid-write when the poll catches it - the
                    // next tick will simply retry, so swallowing the error here is safe.
                    returnValue = null;
                    return returnValue;
                }

                returnValue = dicValues;
            }

            return returnValue;
        }

        private void ProcessCompletion(Dictionary<string, string> dicStatus)
        {
            int intExitCode;
            // A value that won't parse leaves intExitCode at 0, which is then treated as success.
            // Relaunching still depends on the PHX.exe size check below.
            int.TryParse(dicStatus["EXITCODE"], out intExitCode);

            string strLogPath = "";
            if (dicStatus.ContainsKey("LOGPATH"))
            {
                strLogPath = dicStatus["LOGPATH"];
            }

            // Key safeguard - never relaunch Phoenix if PHX.exe is missing OR too small to be a
            // real install. A zero-byte PHX.exe would jump straight into Phoenix's App First Run,
            // with no obvious exit path.
            bool blnPhoenixInstallValid = this.IsPhoenixInstallValid(this.strPhxExePath);

            if (intExitCode == 0)
            {
                if (blnPhoenixInstallValid)
                {
                    // Hold briefly, still showing the progress form, so the update isn't
                    // visually disruptive - then relaunch PHX.exe and close this window.
                    this.lblStatus.Text = "Update complete. Reopening Phoenix...";
                    // The UI thread is about to sleep, so this repaint is what shows the new label
                    // before the pause. The sleep also freezes the marquee for 800 ms.
                    this.lblStatus.Refresh();
                    Thread.Sleep(800);
                    this.RelaunchPhoenix();
                    // Close is called here before CleanupStatusFile runs below, so deletion
                    // happens after the window has been asked to close.
                    this.Close();
                }
                else
                {
                    this.ShowInstallFailedNoRelaunch(intExitCode, strLogPath, "The update reported success, but Phoenix could not be found afterward at the expected location.");
                }
            }
            else
            {
                // The previous version of Phoenix must NEVER be lost - only relaunch if it's
                // still genuinely present.
                if (blnPhoenixInstallValid)
                {
                    this.RelaunchPhoenix();
                    MessageBox.Show("The update did not complete successfully (code " + intExitCode + "), so your previous version of Phoenix has been kept in place and reopened." + Environment.NewLine + Environment.NewLine + "Log file: " + strLogPath, "Phoenix Update", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    this.Close();
                }
                else
                {
                    this.ShowInstallFailedNoRelaunch(intExitCode, strLogPath, "The update did not complete successfully, and Phoenix could not be found afterward at the expected location.");
                }
            }

            this.CleanupStatusFile();
        }

        // A genuine Phoenix install must exist AND be at least LNG_MIN_VALID_EXE_BYTES - this
        // stops a zero-byte/truncated PHX.exe (left behind by an interrupted installer) from being
        // mistaken for a healthy install on relaunch.
        private bool IsPhoenixInstallValid(string strPath)
        {
            bool returnValue;
            try
            {
                if (!File.Exists(strPath))
                {
                    returnValue = false;
                }
                else
                {
                    FileInfo fiPhxExe = new FileInfo(strPath);
                    // 51200 bytes is 50 KB. A zero-byte or partially written file below that size
                    // fails the check even though it exists.
                    returnValue = fiPhxExe.Length >= LNG_MIN_VALID_EXE_BYTES;
                }
            }
            catch (Exception)
            {
                returnValue = false;
            }
            return returnValue;
        }

        private void RelaunchPhoenix()
        {
            try
            {
                ProcessStartInfo psiPhoenix = new ProcessStartInfo(this.strPhxExePath);
                // The working directory is set to the executable's own folder so Phoenix starts
                // with its install directory as the current directory, not the watcher's.
                psiPhoenix.WorkingDirectory = Path.GetDirectoryName(this.strPhxExePath);
                Process.Start(psiPhoenix);
            }
            catch (Exception ex)
            {
                // A failed launch only warns the user. The callers still go on to close the form
                // and clean up.
                MessageBox.Show("Phoenix appeared to update correctly, but could not be relaunched automatically: " + ex.Message + Environment.NewLine + Environment.NewLine + "Please start Phoenix manually.", "Phoenix Update", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }

        private void ShowInstallFailedNoRelaunch(int intExitCode, string strLogPath, string strReason)
        {
            MessageBox.Show(strReason + Environment.NewLine + Environment.NewLine + "Exit code: " + intExitCode + Environment.NewLine + "Log file: " + strLogPath + Environment.NewLine + Environment.NewLine + "Phoenix has not been reopened automatically. Please contact support with the log file above.", "Phoenix Update Failed", MessageBoxButtons.OK, MessageBoxIcon.Error);
            this.Close();
        }

        private void HandleTimeout()
        {
            // On timeout no exit code is known, so the size check on PHX.exe is the only signal
            // used to decide whether to relaunch.
            if (this.IsPhoenixInstallValid(this.strPhxExePath))
            {
                this.RelaunchPhoenix();
                MessageBox.Show("The update did not report completion within the expected time, so Phoenix has been reopened as-is. If you continue to see this, please contact support.", "Phoenix Update", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
            else
            {
                MessageBox.Show("The update did not report completion within the expected time, and Phoenix could not be found afterward at the expected location." + Environment.NewLine + Environment.NewLine + "Please contact support.", "Phoenix Update Failed", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }

            this.CleanupStatusFile();
            this.Close();
        }

        private void CleanupStatusFile()
        {
            // Any delete failure is ignored because this runs last, just before the form closes,
            // and there is nothing left to retry it.
            try
            {
                if (File.Exists(this.strStatusPath))
                {
                    File.Delete(this.strStatusPath);
                }
            }
            catch (Exception)
            {
                // Not worth lecturing a member over - a stale status file left behind
                // is harmless.
            }
        }
    }
}
