// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraReports.Design
{
    public class DesignToolHelper
    {
        public DesignToolHelper() { }
        public static object AddToContainer(params object[] args) { return null; }
        public static object RemoveFromContainer(params object[] args) { return null; }
    }
}
