/*
 * Outcome passed from clsInstallLogic to Main: the code doubles as the exit code, the message goes
 * to standard error on failure, and the value is the text written to the output file.
 */
namespace PhxInstallHelper
{
    public enum InstallResultCode
    {
        Success = 0,
        BadArguments = 1,
        ConnectionFailed = 2,
        OperationFailed = 3
    }

    public class clsInstallResult
    {
        public InstallResultCode eCode { get; set; }
        public string sMessage { get; set; }
        public string sValue { get; set; }

        public clsInstallResult(InstallResultCode eResultCode, string sResultMessage = "", string sResultValue = "")
        {
            eCode = eResultCode;
            sMessage = sResultMessage;
            sValue = sResultValue;
        }
    }
}
