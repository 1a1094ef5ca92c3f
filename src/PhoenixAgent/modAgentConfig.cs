/*
 * Locates the agent's data folder and reads the SQL connection details from the encrypted phx.cfg
 * file in it. The file text is Base64, decrypted with a key derived from a fixed passphrase, then
 * split into lines of record-separator-delimited fields. Every failure path yields null, so
 * callers treat "no usable config" the same as "no config file".
 */
using System;
using System.IO;

namespace PhoenixAgent
{
    internal static class modAgentConfig
    {
        private const string STR_AES_PASSWORD = "<AES_PASSPHRASE>";

        /// <summary>
        /// Resolves under the all-users application data folder; the service, update job and logger
        /// all build their paths from here.
        /// </summary>
        public static readonly string gloLocalDataFolder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "SELRABEX", "Phoenix");

        public static clsSqlInstanceInfo ReadSelectedSqlConnectionInfo()
        {
            string strConfigPath;
            string[] arrStrLines;
            string[] arrStrFieldValues;
            string strDecryptedContents;
            int intLineIndex;
            clsSqlInstanceInfo objSqlInstanceInfo;

            strConfigPath = Path.Combine(gloLocalDataFolder, "phx.cfg");
            if (!File.Exists(strConfigPath))
            {
                return null;
            }

            try
            {
                strDecryptedContents = AES_Decrypt(File.ReadAllText(strConfigPath), STR_AES_PASSWORD);

                arrStrLines = strDecryptedContents.Split(new string[] { "\r\n" }, StringSplitOptions.None);
                for (intLineIndex = 0; intLineIndex <= arrStrLines.Length - 1; intLineIndex++)
                {
                    arrStrFieldValues = arrStrLines[intLineIndex].Split('\u001E');
                    // Because | binds tighter than &&, a line is chosen when it has exactly five
                    // fields and either its first field is "True" or the file has only one line.
                    // Example: for two five-field lines starting "False" and "True", the second is
                    // returned; a single five-field line is returned whatever its first field.
                    if (arrStrFieldValues.Length == 5 && string.CompareOrdinal(arrStrFieldValues[0], "True") == 0 | arrStrLines.Length == 1)
                    {
                        // Fields 2, 3 and 4 are server, user and password; field 1 is not read.
                        return new clsSqlInstanceInfo() { strSqlServer = arrStrFieldValues[2], strSqlUser = arrStrFieldValues[3], strSqlPassword = arrStrFieldValues[4] };
                    }
                }

                objSqlInstanceInfo = null;
            }
            catch (Exception)
            {
                objSqlInstanceInfo = null;
            }

            return objSqlInstanceInfo;
        }

        public static string AES_Decrypt(string input, string pass)
        {
            System.Security.Cryptography.RijndaelManaged objRijndaelManaged;
            System.Security.Cryptography.MD5CryptoServiceProvider objMd5CryptoServiceProvider;
            byte[] arrByteKey;
            byte[] arrByteHash;
            byte[] arrByteBuff;
            string strDecrypted;

            arrByteKey = new byte[32];
            arrByteHash = null;
            arrByteBuff = null;
            strDecrypted = "";
            objMd5CryptoServiceProvider = new System.Security.Cryptography.MD5CryptoServiceProvider();
            objRijndaelManaged = new System.Security.Cryptography.RijndaelManaged();

            try
            {
                // The 16-byte MD5 hash is copied into the 32-byte key at offset 0 and again at
                // offset 15, so byte 15 ends up as hash byte 0 and byte 31 stays zero.
                arrByteHash = objMd5CryptoServiceProvider.ComputeHash(System.Text.Encoding.ASCII.GetBytes(pass));
                Array.Copy(arrByteHash, 0, arrByteKey, 0, 16);
                Array.Copy(arrByteHash, 0, arrByteKey, 15, 16);
                objRijndaelManaged.Key = arrByteKey;
                objRijndaelManaged.Mode = System.Security.Cryptography.CipherMode.ECB;
                System.Security.Cryptography.ICryptoTransform objDecryptor = objRijndaelManaged.CreateDecryptor();
                arrByteBuff = Convert.FromBase64String(input);
                // TransformFinalBlock (one-shot) rather than the stream-based TransformBlock
                // call: includes PKCS#7 padding removal in the output automatically.
                strDecrypted = System.Text.Encoding.ASCII.GetString(objDecryptor.TransformFinalBlock(arrByteBuff, 0, arrByteBuff.Length));
            }
            catch (Exception)
            {
            }

            // Returns an empty string on any failure, such as bad Base64, a wrong key or bad
            // padding; the caller then sees one line with one field and returns null.
            return strDecrypted;
        }
    }
}
