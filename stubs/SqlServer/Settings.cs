// Stands in for Microsoft SQL Server: the stand-in's settings (a settings file, then command-line options).
using System;
using System.IO;

namespace PhxSqlServer
{
    // File lines "name=value" (phx-sqlserver.conf beside the program, or --config FILE); options --name value.
    public class Settings
    {
        public int iPort = 1433;
        public string sSaPassword = "Phx!Sa2026";
        public string sBackupDir = "/var/tmp/phx-backup";
        public string sPgConnection = "Host=127.0.0.1;Port=5432;Username=postgres;Database=phx;Pooling=false";
        public string sSeedDir = "";
        public string sDataDir = "/var/tmp/phx-data";
        public string sSeedBackups = "";

        public static Settings Load(string[] args)
        {
            Settings o = new Settings();
            string sFile = Path.Combine(AppContext.BaseDirectory, "phx-sqlserver.conf");
            for (int i = 0; i < args.Length - 1; i++) if (args[i] == "--config") sFile = args[i + 1];
            if (File.Exists(sFile))
                foreach (string sLine in File.ReadAllLines(sFile))
                {
                    int p = sLine.IndexOf('=');
                    if (p > 0 && !sLine.TrimStart().StartsWith("#")) o.Set(sLine.Substring(0, p).Trim(), sLine.Substring(p + 1).Trim());
                }
            // Options on the command line are applied after the file, so they override it; they
            // are read as name-value pairs from the first argument, with leading dashes stripped.
            for (int i = 0; i < args.Length - 1; i += 2) o.Set(args[i].TrimStart('-'), args[i + 1]);
            Directory.CreateDirectory(o.sBackupDir);
            return o;
        }

        void Set(string sName, string sValue)
        {
            // Names match case-insensitively, and unknown names are ignored.
            switch (sName.ToLowerInvariant())
            {
                case "port": iPort = int.Parse(sValue); break;
                case "sa-password": sSaPassword = sValue; break;
                case "backup-dir": sBackupDir = sValue; break;
                case "pg": sPgConnection = sValue; break;
                case "seed-dir": sSeedDir = sValue; break;
                case "data-dir": sDataDir = sValue; break;
                case "seed-backups": sSeedBackups = sValue; break;
            }
        }
    }
}
