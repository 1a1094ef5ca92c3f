using System;
using System.IO;
using Xunit;

namespace PhxInstallHelper.Tests
{
    // Against the SQL Server stand-in on 127.0.0.1 (stubs/SqlServer/start.sh), sa password as README gives it.
    public class BackupDirAndInstancesTests
    {
        /// <summary>
        /// Taken from PHX_SA_PASSWORD when that variable is set, otherwise from the same default
        /// that PhxCfgScope.SaPassword uses.
        /// </summary>
        static readonly string sSaPassword = Environment.GetEnvironmentVariable("PHX_SA_PASSWORD") ?? "Phx!Sa2026";

        /// <summary>
        /// Routes Console.Error into a StringWriter for the call, and puts the old writer back in
        /// finally so other tests keep the real stream even if Main throws.
        /// </summary>
        private static int RunMain(string[] arrArgs, out string sError)
        {
            TextWriter oOldError = Console.Error;
            StringWriter oError = new StringWriter();
            Console.SetError(oError);
            try
            {
                return Program.Main(arrArgs);
            }
            finally
            {
                Console.SetError(oOldError);
                sError = oError.ToString();
            }
        }

        [Fact]
        public void GetBackupDirWritesTheServersBackupFolder()
        {
            string sOutput = Path.GetTempFileName();
            File.Delete(sOutput);
            try
            {
                string sError;
                int iCode = RunMain(new[] { "--get-backup-dir", "--instance", "127.0.0.1", "--sa-password", sSaPassword, "--output-file", sOutput }, out sError);
                Assert.True(iCode == 0, sError);
                // The file's content is the assertion message, so a failure shows the path Main
                // wrote.
                Assert.True(Directory.Exists(File.ReadAllText(sOutput)), File.ReadAllText(sOutput));
            }
            finally
            {
                File.Delete(sOutput);
            }
        }

        [Fact]
        public void GetBackupDirWithWrongPasswordFailsWithoutOutputFile()
        {
            string sOutput = Path.GetTempFileName();
            File.Delete(sOutput);
            string sError;
            int iCode = RunMain(new[] { "--get-backup-dir", "--instance", "127.0.0.1", "--sa-password", sSaPassword + "x", "--output-file", sOutput }, out sError);
            // The return code is the numeric value of an InstallResultCode member, hence the cast.
            Assert.Equal((int)InstallResultCode.ConnectionFailed, iCode);
            Assert.Contains("Login failed for user 'sa'", sError);
            Assert.False(File.Exists(sOutput));
        }

        // Mono's SqlDataSourceEnumerator throws NotImplementedException: the code's error path answers.
        [Fact]
        public void ListInstancesOnMonoAnswersOperationFailed()
        {
            string sOutput = Path.GetTempFileName();
            File.Delete(sOutput);
            string sError;
            int iCode = RunMain(new[] { "--list-instances", "--output-file", sOutput }, out sError);
            Assert.Equal((int)InstallResultCode.OperationFailed, iCode);
            Assert.Contains("not implemented", sError);
            Assert.False(File.Exists(sOutput));
        }
    }
}
