/*
 * Command-line entry point that reads flags and values from the arguments, runs one database task
 * through clsInstallLogic, and returns the result code as the process exit code. Listing instances
 * is checked first and needs only an output file; otherwise an instance and sa password are
 * required, and a connection test wins over reading the backup directory when both flags are
 * given. On failure the result message goes to standard error; successful list and
 * backup-directory results are written to the output file.
 */
using System;
using System.IO;
using System.Text;

namespace PhxInstallHelper
{
    internal static class Program
    {
        [STAThread]
        public static int Main(string[] args)
        {
            bool bTestConnection = HasFlag(args, "--test-connection");
            bool bGetBackupDir = HasFlag(args, "--get-backup-dir");
            bool bListInstances = HasFlag(args, "--list-instances");
            string sInstance = GetArgValue(args, "--instance");
            string sPassword = GetArgValue(args, "--sa-password");
            string sOutputFile = GetArgValue(args, "--output-file");

            // Checked before the instance and password test, so --list-instances works without
            // them and overrides every other flag.
            if (bListInstances)
            {
                if (sOutputFile == "")
                {
                    Console.Error.WriteLine("--output-file is required with --list-instances.");
                    return (int)InstallResultCode.BadArguments;
                }

                // ListInstances uses neither constructor value, so empty strings are passed.
                clsInstallLogic oInventoryLogic = new clsInstallLogic("", "");
                clsInstallResult oInventoryResult = oInventoryLogic.ListInstances();
                if (oInventoryResult.eCode != InstallResultCode.Success)
                {
                    Console.Error.WriteLine(oInventoryResult.sMessage);
                    return (int)oInventoryResult.eCode;
                }

                // With no encoding given this writes UTF-8, and an empty list still creates an
                // empty file.
                File.WriteAllText(sOutputFile, oInventoryResult.sValue);
                return (int)InstallResultCode.Success;
            }

            // Both values must be non-empty and at least one mode flag present.
            if (sInstance == "" || sPassword == "" || (!bTestConnection && !bGetBackupDir))
            {
                Console.Error.WriteLine("Usage: PhxInstallHelper.exe --test-connection --instance \"SERVER\\INSTANCE\" --sa-password \"...\"");
                Console.Error.WriteLine("   or: PhxInstallHelper.exe --get-backup-dir --instance \"SERVER\\INSTANCE\" --sa-password \"...\" --output-file \"C:\\Path\\result.txt\"");
                Console.Error.WriteLine("   or: PhxInstallHelper.exe --list-instances --output-file \"C:\\Path\\instances.txt\"");
                return (int)InstallResultCode.BadArguments;
            }

            clsInstallLogic oLogic = new clsInstallLogic(sInstance, sPassword);

            if (bTestConnection)
            {
                clsInstallResult oResult = oLogic.TestConnection();
                if (oResult.eCode != InstallResultCode.Success)
                {
                    Console.Error.WriteLine(oResult.sMessage);
                }
                // The enum value is the exit code: 0 on success, 2 when the connection fails.
                return (int)oResult.eCode;
            }

            // The output file is checked only here, so a connection test never needs one.
            if (sOutputFile == "")
            {
                Console.Error.WriteLine("--output-file is required with --get-backup-dir.");
                return (int)InstallResultCode.BadArguments;
            }

            clsInstallResult oBackupResult = oLogic.GetBackupDirectory();
            if (oBackupResult.eCode != InstallResultCode.Success)
            {
                Console.Error.WriteLine(oBackupResult.sMessage);
                return (int)oBackupResult.eCode;
            }

            // Unlike the instance list, the directory path is written as ASCII.
            File.WriteAllText(sOutputFile, oBackupResult.sValue, Encoding.ASCII);
            return (int)InstallResultCode.Success;
        }

        /// <summary>
        /// Matches case-insensitively anywhere in args, so --TEST-CONNECTION also counts.
        /// </summary>
        private static bool HasFlag(string[] args, string sFlagName)
        {
            foreach (string sArg in args)
            {
                if (string.Equals(sArg, sFlagName, StringComparison.OrdinalIgnoreCase))
                {
                    return true;
                }
            }
            return false;
        }

        private static string GetArgValue(string[] args, string sArgName)
        {
            // Stops one short of the end so args[i + 1] exists: for {"--instance", "SRV\A"} it
            // returns "SRV\A", while a name given last returns "" like an absent one.
            for (int i = 0; i < args.Length - 1; i++)
            {
                if (string.Equals(args[i], sArgName, StringComparison.OrdinalIgnoreCase))
                {
                    return args[i + 1];
                }
            }
            return "";
        }
    }
}
