using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Security.Cryptography;
using System.Text;

namespace PhoenixAgent.Tests
{
    // phx.cfg in the agent's data folder for one test; the file that stood there before comes back on Dispose.
    internal sealed class PhxCfgScope : IDisposable
    {
        private readonly string sPath = Path.Combine(modAgentConfig.gloLocalDataFolder, "phx.cfg");
        private readonly string sOld;

        // sServer null: no phx.cfg at all.
        public PhxCfgScope(string sServer)
        {
            sOld = File.Exists(sPath) ? File.ReadAllText(sPath) : null;
            File.Delete(sPath);
            if (sServer == null) return;
            Directory.CreateDirectory(modAgentConfig.gloLocalDataFolder);
            // As PHX.exe's frmDatabaseOptions.CreatePhxConfigFile writes it: SELECTED, NICKNAME, SERVER, USER,
            // PASSWORD joined by Chr(30), through modMain.AES_Encrypt with the pass phrase both programs share.
            string sPass = (string)typeof(modAgentConfig).GetField("STR_AES_PASSWORD", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Static).GetRawConstantValue();
            File.WriteAllText(sPath, AES_Encrypt("True\u001ETest\u001E" + sServer + "\u001Esa\u001E" + SaPassword, sPass) + Environment.NewLine);
        }

        public static readonly string SaPassword = Environment.GetEnvironmentVariable("PHX_SA_PASSWORD") ?? "Phx!Sa2026";

        // The algorithm of PHX.exe's modMain.AES_Encrypt (the counterpart of the agent's AES_Decrypt).
        private static string AES_Encrypt(string sInput, string sPass)
        {
            byte[] arrKey = new byte[32];
            byte[] arrHash = new MD5CryptoServiceProvider().ComputeHash(Encoding.ASCII.GetBytes(sPass));
            Array.Copy(arrHash, 0, arrKey, 0, 16);
            Array.Copy(arrHash, 0, arrKey, 15, 16);
            RijndaelManaged oAes = new RijndaelManaged { Key = arrKey, Mode = CipherMode.ECB };
            byte[] arrBuffer = Encoding.ASCII.GetBytes(sInput);
            return Convert.ToBase64String(oAes.CreateEncryptor().TransformFinalBlock(arrBuffer, 0, arrBuffer.Length));
        }

        public void Dispose()
        {
            File.Delete(sPath);
            if (sOld != null) File.WriteAllText(sPath, sOld);
        }
    }

    internal static class AgentEventLog
    {
        // Mono's EventLog writes files when MONO_EVENTLOG_TYPE=local:<folder>; the tests use a folder of their own.
        static AgentEventLog()
        {
            Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", "local:" + Path.Combine(Path.GetTempPath(), "PhoenixAgent.Tests-eventlog"));
        }

        public static string[] Messages()
        {
            if (!EventLog.Exists("Application")) return new string[0];
            using (EventLog oLog = new EventLog("Application"))
            {
                return oLog.Entries.Cast<EventLogEntry>().Where(e => e.Source == "PhoenixAgent").Select(e => e.Message).ToArray();
            }
        }
    }
}
