/*
 * Holds the SQL Server name and credentials read from the config, each defaulting to an empty
 * string.
 */
namespace PhoenixAgent
{
    public class clsSqlInstanceInfo
    {
        public string strSqlServer;
        public string strSqlUser;
        public string strSqlPassword;

        public clsSqlInstanceInfo()
        {
            strSqlServer = "";
            strSqlUser = "";
            strSqlPassword = "";
        }
    }
}
