using System;
using Xunit;

namespace PhxInstallHelper.Tests
{
    // Needs the SQL Server stand-in on 127.0.0.1 (stubs/SqlServer/start.sh), sa password as README gives it.
    public class InstallLogicTests
    {
        /// <summary>
        /// PHX_SA_PASSWORD when set, otherwise the default shared by the other suites.
        /// </summary>
        static readonly string sSaPassword = Environment.GetEnvironmentVariable("PHX_SA_PASSWORD") ?? "Phx!Sa2026";

        [Fact]
        public void TestConnectionWithTheRightPasswordSucceeds()
        {
            clsInstallResult oResult = new clsInstallLogic("127.0.0.1", sSaPassword).TestConnection();
            Assert.Equal(InstallResultCode.Success, oResult.eCode);
        }

        [Fact]
        public void TestConnectionWithAWrongPasswordIsRefusedAsConnectionFailed()
        {
            clsInstallResult oResult = new clsInstallLogic("127.0.0.1", sSaPassword + "x").TestConnection();
            Assert.Equal(InstallResultCode.ConnectionFailed, oResult.eCode);
            Assert.Contains("Login failed for user 'sa'", oResult.sMessage);
        }
    }
}
