// Stands in for Microsoft SQL Server: a small TDS 7.4 server (the protocol of System.Data.SqlClient) that
// runs what it receives on PostgreSQL 15. Each SQL Server database is a PostgreSQL schema in one PostgreSQL
// database; T-SQL is translated with ScriptDom (Translator.cs). Settings: see Settings.cs and README.md.
using System;
using System.Net;
using System.Net.Sockets;
using System.Threading;

namespace PhxSqlServer
{
    public static class Program
    {
        public static Settings oSettings;
        public static string sServerName = Environment.MachineName;
        static int iNextSpid = 51;

        public static int NextSpid() { return Interlocked.Increment(ref iNextSpid); }

        public static int Main(string[] args)
        {
            oSettings = Settings.Load(args);
            Catalog.Setup(oSettings.sPgConnection);
            if (oSettings.sSeedDir != "") Catalog.RunSeedScripts(oSettings.sSeedDir);
            if (oSettings.sSeedBackups != "") Session.MakeSeedBackups(oSettings.sSeedBackups);
            TcpListener oListener = new TcpListener(IPAddress.Loopback, oSettings.iPort);
            oListener.Start();
            Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" + oSettings.iPort);
            while (true)
            {
                TcpClient oClient = oListener.AcceptTcpClient();
                oClient.NoDelay = true;
                Thread t = new Thread(() => new Session(oClient).Run());
                t.IsBackground = true;
                t.Start();
            }
        }
    }
}
