// Stand-in for PhoenixSetup.exe, the Phoenix installer (an installer these machines lack) that PhoenixAgent
// runs from Updates\ with /VERYSILENT /SUPPRESSMSGBOXES /NORESTART /LOG="<file>". It installs nothing:
// it writes its log to the /LOG= path and exits 0.
using System;
using System.IO;

namespace PhoenixSetup
{
    internal static class Program
    {
        public static int Main(string[] args)
        {
            foreach (string sArg in args)
            {
                if (sArg.StartsWith("/LOG=", StringComparison.OrdinalIgnoreCase))
                {
                    File.WriteAllText(sArg.Substring(5).Trim('"'), "PhoenixSetup stand-in: " + string.Join(" ", args) + Environment.NewLine + "Installation finished, exit code 0." + Environment.NewLine);
                }
            }
            return 0;
        }
    }
}
