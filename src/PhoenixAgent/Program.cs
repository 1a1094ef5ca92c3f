/*
 * Entry point that hands the service instance to the Service Control Manager.
 */
using System;
using System.ServiceProcess;

namespace PhoenixAgent
{
    internal static class Program
    {
        [STAThread]
        public static void Main()
        {
            ServiceBase.Run(new PhoenixAgentService());
        }
    }
}
