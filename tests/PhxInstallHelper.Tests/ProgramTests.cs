/*
 * Calls the install helper's Main with no arguments, capturing standard error. It expects the
 * BadArguments code, which must equal 1, and the usage line in the error text.
 */
using System;
using System.IO;
using Xunit;

namespace PhxInstallHelper.Tests
{
    public class ProgramTests
    {
        [Fact]
        public void MainWithoutArgumentsPrintsUsageAndReturnsBadArguments()
        {
            TextWriter oOldError = Console.Error;
            StringWriter oError = new StringWriter();
            Console.SetError(oError);
            int iCode;
            try
            {
                iCode = Program.Main(new string[0]);
            }
            finally
            {
                // Restored in finally so that a throwing Main cannot leave Console.Error pointed
                // at the StringWriter.
                Console.SetError(oOldError);
            }
            Assert.Equal((int)InstallResultCode.BadArguments, iCode);
            Assert.Equal(1, iCode);
            Assert.Contains("Usage: PhxInstallHelper.exe --test-connection", oError.ToString());
        }
    }
}
