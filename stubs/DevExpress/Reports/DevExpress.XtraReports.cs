// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraReports
{
    public class DataSourceManager
    {
        public DataSourceManager() { }
        public static object ReplaceDataSource(params object[] args) { return null; }
    }
}
