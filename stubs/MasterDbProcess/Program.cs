// Stand-in for the master database process that takes the files Transmit downloads from a clearing house
// (frmTransmit.RunFTPProfile and frmMain2.RunFTPProfile insert each into the practice's FILES_RECEIVED under
// "SEND TO MASTER DB PROCESS"); that process is not part of this code and can't be had. For each practice in
// PHX_SHARED.dbo.PRACTICES it takes every received 835 that no ERAS row names yet (ERAS.FILE_NAME) and writes
// one ERAS row per transaction (ST..SE) from the file's own segments, as Autopost ERAs reads them: payer (N1*PR),
// payer id (GS02, as frmERAAutoPost reads it from the file), payee and NPI (N1*PE, XX), check number (TRN02),
// date (BPR16), amount (BPR02), pay type (BPR04) and the text (the envelope with that transaction).
// It connects as PHX.exe does, with the connection phx.cfg in the data folder selects (read as PhoenixAgent reads it).
// One run takes what is there and exits: 0 done, 1 no phx.cfg, 2 no connection.
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Globalization;
using System.Linq;
using PhoenixAgent;

namespace MasterDbProcess
{
    internal static class Program
    {
        public static int Main()
        {
            clsSqlInstanceInfo objInfo = modAgentConfig.ReadSelectedSqlConnectionInfo();
            if (objInfo == null)
            {
                Console.Error.WriteLine("No connection in phx.cfg (" + modAgentConfig.gloLocalDataFolder + ").");
                return 1;
            }
            var csb = new SqlConnectionStringBuilder { DataSource = objInfo.strSqlServer, UserID = objInfo.strSqlUser, Password = objInfo.strSqlPassword, InitialCatalog = "PHX_SHARED" };
            try
            {
                using (var cn = new SqlConnection(csb.ConnectionString))
                {
                    cn.Open();
                    var lstDatabases = new List<string>();
                    using (var cmd = new SqlCommand("SELECT DATABASE_NAME FROM PRACTICES", cn))
                    using (var rdr = cmd.ExecuteReader())
                        while (rdr.Read()) lstDatabases.Add(Convert.ToString(rdr[0]));
                    foreach (string sDatabase in lstDatabases.Where(s => s != ""))
                    {
                        try
                        {
                            cn.ChangeDatabase(sDatabase);
                            TakeReceivedEras(cn, sDatabase);
                        }
                        catch (SqlException ex) { Console.Error.WriteLine(sDatabase + ": " + ex.Message); }
                    }
                }
            }
            catch (SqlException ex)
            {
                Console.Error.WriteLine(ex.Message);
                return 2;
            }
            return 0;
        }

        private static void TakeReceivedEras(SqlConnection cn, string sDatabase)
        {
            var tblFiles = new DataTable();
            using (var cmd = new SqlCommand("SELECT [Name], [FILE_TEXT] FROM FILES_RECEIVED WHERE NOT EXISTS (SELECT 1 FROM ERAS WHERE ERAS.FILE_NAME = FILES_RECEIVED.[Name]) ORDER BY DATE_RECEIVED", cn))
            using (var rdr = cmd.ExecuteReader())
                tblFiles.Load(rdr);
            var setTaken = new HashSet<string>();
            foreach (DataRow row in tblFiles.Rows)
            {
                string sName = Convert.ToString(row["Name"]);
                if (!setTaken.Add(sName)) continue;
                int iEras = 0;
                foreach (var era in Split835(Convert.ToString(row["FILE_TEXT"])))
                {
                    using (var cmd = new SqlCommand("INSERT INTO ERAS (AMOUNT, CHECK_DATE, CHECK_NUMBER, ERA_TEXT, FILE_NAME, PAYEE, PAYEE_NPI, PAYER, PAYER_ID, PAY_TYPE) " +
                                                    "VALUES (@AMOUNT, @CHECK_DATE, @CHECK_NUMBER, @ERA_TEXT, @FILE_NAME, @PAYEE, @PAYEE_NPI, @PAYER, @PAYER_ID, @PAY_TYPE)", cn))
                    {
                        foreach (var kv in era) cmd.Parameters.AddWithValue("@" + kv.Key, kv.Value);
                        cmd.Parameters.AddWithValue("@FILE_NAME", sName);
                        cmd.ExecuteNonQuery();
                    }
                    iEras++;
                }
                if (iEras > 0) Console.WriteLine(sDatabase + ": " + sName + ": " + iEras + " ERA(s)");
            }
        }

        // The ERAS columns of each 835 transaction of an X12 file; none when the file holds no 835.
        private static List<Dictionary<string, object>> Split835(string sText)
        {
            var lst = new List<Dictionary<string, object>>();
            // A line break that is the segment terminator (ISA position 105) stays, as LF.
            if (sText.Length > 105 && (sText[105] == '\r' || sText[105] == '\n')) sText = sText.Replace("\r\n", "\n").Replace("\r", "\n");
            else sText = sText.Replace("\r", "").Replace("\n", "");
            if (sText.Length < 106 || !sText.StartsWith("ISA")) return lst;
            char cElement = sText[3], cSegment = sText[105];
            string[] aSegments = sText.Split(cSegment).Where(s => s != "").ToArray();
            int iFirstST = Array.FindIndex(aSegments, s => s.StartsWith("ST" + cElement));
            int iLastSE = Array.FindLastIndex(aSegments, s => s.StartsWith("SE" + cElement));
            if (iFirstST < 0 || iLastSE < iFirstST) return lst;
            string[] aHead = aSegments.Take(iFirstST).ToArray(), aTail = aSegments.Skip(iLastSE + 1).ToArray();
            string sPayerID = Element(aHead.FirstOrDefault(s => s.StartsWith("GS" + cElement)), cElement, 2);
            for (int i = iFirstST; i <= iLastSE; i++)
            {
                if (!aSegments[i].StartsWith("ST" + cElement)) continue;
                int iSE = Array.FindIndex(aSegments, i, s => s.StartsWith("SE" + cElement));
                if (iSE < 0) break;
                string[] aTransaction = aSegments.Skip(i).Take(iSE - i + 1).ToArray();
                i = iSE;
                if (Element(aTransaction[0], cElement, 1) != "835") continue;
                Func<string, string> seg = sStart => aTransaction.FirstOrDefault(s => s.StartsWith(sStart + cElement));
                string sBPR = seg("BPR"), sPayee = seg("N1" + cElement + "PE");
                decimal dAmount;
                DateTime dteCheck;
                lst.Add(new Dictionary<string, object>
                {
                    ["AMOUNT"] = decimal.TryParse(Element(sBPR, cElement, 2), NumberStyles.Number, CultureInfo.InvariantCulture, out dAmount) ? (object)dAmount : DBNull.Value,
                    ["CHECK_DATE"] = DateTime.TryParseExact(Element(sBPR, cElement, 16), "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, out dteCheck) ? (object)dteCheck : DBNull.Value,
                    ["CHECK_NUMBER"] = Element(seg("TRN"), cElement, 2),
                    ["ERA_TEXT"] = string.Join(cSegment.ToString(), aHead.Concat(aTransaction).Concat(aTail)) + cSegment,
                    ["PAYEE"] = Element(sPayee, cElement, 2),
                    ["PAYEE_NPI"] = Element(sPayee, cElement, 3) == "XX" ? Element(sPayee, cElement, 4) : "",
                    ["PAYER"] = Element(seg("N1" + cElement + "PR"), cElement, 2),
                    ["PAYER_ID"] = sPayerID,
                    ["PAY_TYPE"] = Element(sBPR, cElement, 4),
                });
            }
            return lst;
        }

        private static string Element(string sSegment, char cElement, int iIndex)
        {
            string[] a = (sSegment ?? "").Split(cElement);
            return iIndex < a.Length ? a[iIndex] : "";
        }
    }
}
