/*
 * Drives frmUpdateProgress, the window that follows update_status.txt during an install and then
 * may relaunch PHX.exe. Each test gets its own temporary folder holding the status file and a
 * shell-script PHX.exe of a chosen size; Dispose deletes the folder. RunWindow pumps the window on
 * the test thread, records and closes any other form it opens, and reports label changes. A test
 * can therefore append the next state as soon as the window shows the previous one. One test
 * instead runs the program as a separate process and inspects the X window tree.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Threading;
using System.Windows.Forms;
using DevExpress.XtraEditors;
using Xunit;

namespace PhoenixUpdateWatcher.Tests
{
    // The progress window under Xvfb (tests/run.sh): a status file, and a PHX.exe to relaunch that is a script
    // writing its working folder to relaunched.txt.
    public class UpdateProgressTests : IDisposable
    {
        /// <summary>
        /// The GUID gives every test its own folder, since xUnit builds a new instance of the class
        /// for each test.
        /// </summary>
        private readonly string sFolder = Path.Combine(Path.GetTempPath(), "PhoenixUpdateWatcher.Tests-" + Guid.NewGuid().ToString("N"));
        private readonly string sStatusFile;
        private readonly string sPhxExe;
        private readonly List<string> lstBoxes = new List<string>();

        public UpdateProgressTests()
        {
            Directory.CreateDirectory(sFolder);
            sStatusFile = Path.Combine(sFolder, "update_status.txt");
            sPhxExe = Path.Combine(sFolder, "PHX.exe");
        }

        public void Dispose()
        {
            Directory.Delete(sFolder, true);
        }

        /// <summary>
        /// Pads the 31-byte script with '#' to exactly iBytes bytes; for example, 51200 adds 51169
        /// characters. The padding forms one trailing comment line the shell ignores, and Math.Max
        /// leaves just the script when iBytes is smaller.
        /// </summary>
        private void WritePhxExe(int iBytes)
        {
            string sScript = "#!/bin/sh\npwd > relaunched.txt\n";
            File.WriteAllText(sPhxExe, sScript + new string('#', Math.Max(0, iBytes - sScript.Length)));
            // The execute bit lets the window start the file as a program; WaitForExit makes sure
            // the bit is set before the test goes on.
            Process.Start("chmod", "+x " + sPhxExe).WaitForExit();
        }

        private bool Relaunched()
        {
            string sMark = Path.Combine(sFolder, "relaunched.txt");
            // Polls for the marker up to 50 times at 100 ms each, so it waits at most about 5
            // seconds.
            for (int i = 0; i < 50 && !File.Exists(sMark); i++) Thread.Sleep(100);
            // The script writes pwd to the marker, so equality with sFolder shows PHX.exe ran with
            // its own folder as working directory.
            return File.Exists(sMark) && File.ReadAllText(sMark).Trim() == sFolder;
        }

        // Shows the window and pumps its messages until it closes; message boxes it opens are noted by caption
        // and closed. onLabel sees each new status text.
        private void RunWindow(frmUpdateProgress frm, Action<string> onLabel)
        {
            // A Windows Forms timer ticks on this thread during DoEvents, so it can close the
            // window's message boxes while the loop below pumps messages.
            System.Windows.Forms.Timer tmrBoxes = new System.Windows.Forms.Timer { Interval = 200 };
            tmrBoxes.Tick += (o, e) =>
            {
                // ToArray copies the list first, because closing a form changes
                // Application.OpenForms while it is being walked.
                foreach (Form f in Application.OpenForms.Cast<Form>().Where(f => f != frm).ToArray())
                {
                    lstBoxes.Add(f.Text);
                    f.Close();
                }
            };
            tmrBoxes.Start();
            // Single throws unless the window holds exactly one LabelControl.
            LabelControl lblStatus = frm.Controls.OfType<LabelControl>().Single();
            string sLast = null;
            frm.Show();
            DateTime dtEnd = DateTime.Now.AddSeconds(30);
            // The 30-second limit ends the loop for a window that never closes; the assert at the
            // end then reports it.
            while (!frm.IsDisposed && DateTime.Now < dtEnd)
            {
                Application.DoEvents();
                // IsDisposed is checked again because the window may have closed during the
                // DoEvents call just made.
                if (!frm.IsDisposed && lblStatus.Text != sLast)
                {
                    sLast = lblStatus.Text;
                    if (onLabel != null) onLabel(sLast);
                }
                Thread.Sleep(20);
            }
            // A little more pumping, so the boxes closed above are gone from the screen too.
            for (int i = 0; i < 25; i++) { Application.DoEvents(); Thread.Sleep(20); }
            // The assert runs after the extra pumping, so a window that closed late still counts.
            tmrBoxes.Dispose();
            Assert.True(frm.IsDisposed, "the window is still open");
        }

        // Started with the status file only (a PHX.exe path missing): the error box, no watching.
        [Fact]
        public void WithFewerThanTwoArgumentsItShowsTheErrorBox()
        {
            File.WriteAllText(sStatusFile, "STATE=PENDING\n");
            // Passes only the status file path, leaving out the PHX.exe argument; UseShellExecute
            // is false so Process can start mono directly.
            ProcessStartInfo psi = new ProcessStartInfo("mono", "\"" + typeof(frmUpdateProgress).Assembly.Location + "\" \"" + sStatusFile + "\"") { UseShellExecute = false };
            string sWindows = "";
            using (Process p = Process.Start(psi))
            {
                // Polls xwininfo up to 100 times, 100 ms apart, until the error box's title shows
                // up or the program exits; -root -tree lists every window's title in quotes.
                for (int i = 0; i < 100 && !p.HasExited && !sWindows.Contains("\"Phoenix Update Watcher\""); i++)
                {
                    Thread.Sleep(100);
                    Process pXwininfo = Process.Start(new ProcessStartInfo("xwininfo", "-root -tree") { UseShellExecute = false, RedirectStandardOutput = true });
                    sWindows = pXwininfo.StandardOutput.ReadToEnd();
                    pXwininfo.WaitForExit();
                }
                if (!p.HasExited) p.Kill();
            }
            Assert.Contains("\"Phoenix Update Watcher\"", sWindows);
            // The closing quote in the search text keeps "Phoenix Update Watcher" from matching,
            // so this asserts that no window titled exactly "Phoenix Update" opened.
            Assert.DoesNotContain("\"Phoenix Update\"", sWindows);
        }

        [Fact]
        public void ShowsEachStateThenRelaunchesPhoenixOnExitCodeZeroAndDeletesTheStatusFile()
        {
            WritePhxExe(51200);
            File.WriteAllText(sStatusFile, "STATE=PENDING\n");
            List<string> lstSeen = new List<string>();
            RunWindow(new frmUpdateProgress(sStatusFile, sPhxExe), s =>
            {
                lstSeen.Add(s);
                // Acts only on the first sighting of this label, then appends AGENT_STARTED after
                // a 1.5-second pause.
                if (s == "Preparing update..." && lstSeen.Count == 1) { Thread.Sleep(1500); File.AppendAllText(sStatusFile, "STATE=AGENT_STARTED\n"); }
                if (s == "Starting installation...") File.AppendAllText(sStatusFile, "STATE=INSTALLING\n");
                if (s == "Installing update, please wait...") File.AppendAllText(sStatusFile, "STATE=INSTALL_FINISHED\n");
                if (s == "Finishing up...") File.AppendAllText(sStatusFile, "EXITCODE=0\n");
            });
            // Each state is appended only after the label for the one before it appeared, so the
            // list shows one label per state, in order.
            Assert.Equal(new[] { "Preparing update...", "Starting installation...", "Installing update, please wait...", "Finishing up..." }, lstSeen);
            Assert.Empty(lstBoxes);
            Assert.True(Relaunched(), "PHX.exe was not relaunched in its own folder");
            Assert.False(File.Exists(sStatusFile));
        }

        // A PHX.exe under the valid size (an interrupted install) must not be relaunched, even on exit code 0.
        [Fact]
        public void ExitCodeZeroWithTooSmallPhxExeShowsTheFailureAndDoesNotRelaunch()
        {
            // One byte below the 51200 bytes that the passing relaunch test writes.
            WritePhxExe(51199);
            // The file already holds the final state and exit code 0, so only the PHX.exe size
            // decides between relaunching and failing.
            File.WriteAllText(sStatusFile, "STATE=INSTALL_FINISHED\nEXITCODE=0\n");
            RunWindow(new frmUpdateProgress(sStatusFile, sPhxExe), null);
            Assert.Equal(new[] { "Phoenix Update Failed" }, lstBoxes);
            Assert.False(Relaunched());
            Assert.False(File.Exists(sStatusFile));
        }

        // No EXITCODE within the limit: the watcher gives up, relaunches the PHX.exe that is there, says so.
        [Fact]
        public void WithoutExitCodeItTimesOutAfterItsLimitAndRelaunchesPhoenix()
        {
            WritePhxExe(51200);
            File.WriteAllText(sStatusFile, "STATE=INSTALLING\n");
            // The window is built first so that its private dtStart can be moved back before
            // RunWindow shows it.
            frmUpdateProgress frm = new frmUpdateProgress(sStatusFile, sPhxExe);
            // The window was opened 15 minutes ago (INT_TIMEOUT_MINUTES).
            typeof(frmUpdateProgress).GetField("dtStart", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).SetValue(frm, DateTime.Now.AddMinutes(-15));
            RunWindow(frm, null);
            // The single box titled "Phoenix Update" is the timeout notice; the asserts below show
            // the relaunch still happens and the status file is removed.
            Assert.Equal(new[] { "Phoenix Update" }, lstBoxes);
            Assert.True(Relaunched(), "PHX.exe was not relaunched in its own folder");
            Assert.False(File.Exists(sStatusFile));
        }
    }
}
