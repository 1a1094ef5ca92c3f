using System;
using System.Windows.Forms;

namespace PhoenixUpdateWatcher
{
    internal static class modWatcher
    {
        [STAThread]
        public static void Main()
        {
            // GetCommandLineArgs puts the executable path at index 0, so the status file path is
            // args[1] and the PHX.exe path is args[2]. That is why fewer than three entries means
            // a required parameter is missing.
            string[] args = Environment.GetCommandLineArgs();
            if (args.Length < 3)
            {
                // PhoenixUpdateWatcher was started without the parameters it needs (status file
                // path and PHX.exe path). Show a brief error rather than silently exiting, so
                // a manual run gives visible feedback.
                MessageBox.Show(
                    "PhoenixUpdateWatcher was started without the required parameters (status file path and PHX.exe path). Update monitoring cannot continue.",
                    "Phoenix Update Watcher",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Error);
                return;
            }

            string strStatusPath = args[1];
            string strPhxExePath = args[2];

            Application.EnableVisualStyles();
            // Run blocks until the progress form closes, so this process lives exactly as long as
            // the watch does.
            Application.Run(new frmUpdateProgress(strStatusPath, strPhxExePath));
        }
    }
}
