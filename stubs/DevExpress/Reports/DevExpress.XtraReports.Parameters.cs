// Stand-in for the DevExpress WinForms suite (not to be had here); laid from the compile-only skeleton.
namespace DevExpress.XtraReports.Parameters
{
    public class Parameter
    {
        public Parameter() { }
        public object Name { get; set; }
        public object Value { get; set; }
        public object Visible { get; set; }
    }
}
