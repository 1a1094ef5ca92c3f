/*
 * Runs the SQL Server work the helper needs: a connection check and a registry read of the default
 * backup folder, both as sa against master on the instance given to the constructor, plus a
 * network scan for instances that uses no credentials. Each public method catches every exception
 * and returns a clsInstallResult instead of throwing, so callers only inspect its code, message
 * and value.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Sql;
using System.Data.SqlClient;

namespace PhxInstallHelper
{
    // All database work the installer needs, in one place.
    public class clsInstallLogic
    {
        private readonly string sInstance;
        private readonly string sSaPassword;

        public clsInstallLogic(string sInstanceName, string sPassword)
        {
            sInstance = sInstanceName;
            sSaPassword = sPassword;
        }

        private string BuildConnectionString()
        {
            // Connect Timeout bounds how long a dead or absent instance blocks before failing cleanly.
            SqlConnectionStringBuilder oBuilder = new SqlConnectionStringBuilder();
            oBuilder.DataSource = sInstance;
            oBuilder.InitialCatalog = "master";
            // Login is fixed to sa on master; only the server and password vary.
            oBuilder.UserID = "sa";
            oBuilder.Password = sSaPassword;
            oBuilder.ConnectTimeout = 15;
            return oBuilder.ConnectionString;
        }

        // Opens a real connection to the instance with sa and the entered password.
        public clsInstallResult TestConnection()
        {
            try
            {
                // The using block closes the connection as soon as Open succeeds; getting past it
                // is the whole test.
                using (SqlConnection oConn = new SqlConnection(BuildConnectionString()))
                {
                    oConn.Open();
                }
                return new clsInstallResult(InstallResultCode.Success);
            }
            catch (Exception ex)
            {
                // Any failure, such as a wrong password or unreachable server, becomes
                // ConnectionFailed with the client's message.
                return new clsInstallResult(InstallResultCode.ConnectionFailed, ex.Message);
            }
        }

        // Reads where SQL Server actually keeps default backups, instead of assuming
        // the typical path.
        public clsInstallResult GetBackupDirectory()
        {
            try
            {
                using (SqlConnection oConn = new SqlConnection(BuildConnectionString()))
                {
                    oConn.Open();

                    // xp_instance_regread reads the BackupDirectory registry value for this
                    // instance into the @Result output parameter.
                    string sSql =
                        "EXEC master.dbo.xp_instance_regread " +
                        "N'HKEY_LOCAL_MACHINE', " +
                        "N'Software\\Microsoft\\MSSQLServer\\MSSQLServer', " +
                        "N'BackupDirectory', " +
                        "@Result OUTPUT";

                    using (SqlCommand oCmd = new SqlCommand(sSql, oConn))
                    {
                        // Output of up to 512 characters, readable only after ExecuteNonQuery
                        // returns.
                        SqlParameter oParam = new SqlParameter("@Result", SqlDbType.NVarChar, 512);
                        oParam.Direction = ParameterDirection.Output;
                        oCmd.Parameters.Add(oParam);
                        oCmd.ExecuteNonQuery();

                        // A missing registry value leaves the parameter null or DBNull, reported
                        // as OperationFailed rather than as an empty path.
                        if (oParam.Value == null || Convert.IsDBNull(oParam.Value))
                        {
                            return new clsInstallResult(InstallResultCode.OperationFailed,
                                "Could not read the default backup directory from the registry.");
                        }

                        return new clsInstallResult(InstallResultCode.Success, "", Convert.ToString(oParam.Value));
                    }
                }
            }
            catch (Exception ex)
            {
                // Errors from running the procedure also land here and are likewise reported as
                // ConnectionFailed.
                return new clsInstallResult(InstallResultCode.ConnectionFailed, ex.Message);
            }
        }

        // Enumerates SQL Server instances visible on the network.
        public clsInstallResult ListInstances()
        {
            try
            {
                DataTable oServers = SqlDataSourceEnumerator.Instance.GetDataSources();
                List<string> listInstances = new List<string>();

                foreach (DataRow oRow in oServers.Rows)
                {
                    string sServer = oRow["ServerName"].ToString();
                    // DBNull converts to an empty string, so a missing instance name is treated as
                    // a default instance.
                    string sInstance = oRow["InstanceName"].ToString();

                    // A default instance has an empty InstanceName; a named one is Server\Inst.
                    string sEntry = sInstance == "" ? sServer : sServer + "\\" + sInstance;
                    // Exact, case-sensitive duplicates are dropped: rows SRV/"" and SRV/SQLEXPRESS
                    // give "SRV" and "SRV\SQLEXPRESS", each once.
                    if (!listInstances.Contains(sEntry))
                    {
                        listInstances.Add(sEntry);
                    }
                }

                // One entry per line; with nothing found the value is empty and the code is still
                // Success.
                return new clsInstallResult(InstallResultCode.Success, "", string.Join(Environment.NewLine, listInstances));
            }
            catch (Exception ex)
            {
                return new clsInstallResult(InstallResultCode.OperationFailed, ex.Message);
            }
        }
    }
}
